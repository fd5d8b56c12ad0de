<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stampeditemsreport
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmbsearch = New System.Windows.Forms.ComboBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmake1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmodel1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmeslno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmake = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pno = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnprnt = New System.Windows.Forms.Button()
        Me.Btnprnt2 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmbsearch
        '
        Me.Cmbsearch.FormattingEnabled = True
        Me.Cmbsearch.Location = New System.Drawing.Point(187, 39)
        Me.Cmbsearch.Margin = New System.Windows.Forms.Padding(4)
        Me.Cmbsearch.Name = "Cmbsearch"
        Me.Cmbsearch.Size = New System.Drawing.Size(160, 26)
        Me.Cmbsearch.TabIndex = 0
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Cambria", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno1, Me.Colmake1, Me.Colmodel1, Me.Colmeslno1})
        Me.dgv.Location = New System.Drawing.Point(6, 102)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.Size = New System.Drawing.Size(669, 167)
        Me.dgv.TabIndex = 1
        '
        'colslno1
        '
        Me.colslno1.HeaderText = "Slno"
        Me.colslno1.Name = "colslno1"
        Me.colslno1.ReadOnly = True
        Me.colslno1.Width = 75
        '
        'Colmake1
        '
        Me.Colmake1.HeaderText = "Make"
        Me.Colmake1.Name = "Colmake1"
        Me.Colmake1.ReadOnly = True
        Me.Colmake1.Width = 200
        '
        'Colmodel1
        '
        Me.Colmodel1.HeaderText = "Model"
        Me.Colmodel1.Name = "Colmodel1"
        Me.Colmodel1.ReadOnly = True
        Me.Colmodel1.Width = 200
        '
        'Colmeslno1
        '
        Me.Colmeslno1.HeaderText = "Meslno"
        Me.Colmeslno1.Name = "Colmeslno1"
        Me.Colmeslno1.ReadOnly = True
        Me.Colmeslno1.Width = 150
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Cambria", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Colslno, Me.Colmake, Me.Colmodel, Me.Colmeslno})
        Me.dgv1.Location = New System.Drawing.Point(6, 312)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(669, 186)
        Me.dgv1.TabIndex = 2
        '
        'Colslno
        '
        Me.Colslno.HeaderText = "Slno"
        Me.Colslno.Name = "Colslno"
        Me.Colslno.Width = 75
        '
        'Colmake
        '
        Me.Colmake.HeaderText = "Make"
        Me.Colmake.Name = "Colmake"
        Me.Colmake.Width = 200
        '
        'Colmodel
        '
        Me.Colmodel.HeaderText = "Model"
        Me.Colmodel.Name = "Colmodel"
        Me.Colmodel.Width = 200
        '
        'Colmeslno
        '
        Me.Colmeslno.HeaderText = "Meslno"
        Me.Colmeslno.Name = "Colmeslno"
        Me.Colmeslno.Width = 150
        '
        'pno
        '
        Me.pno.AutoSize = True
        Me.pno.Font = New System.Drawing.Font("Cambria", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pno.Location = New System.Drawing.Point(5, 42)
        Me.pno.Name = "pno"
        Me.pno.Size = New System.Drawing.Size(178, 20)
        Me.pno.TabIndex = 3
        Me.pno.Text = "Select Purchase Bill No:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Stamped Mechines From Bill No:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 285)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Unstamped Mechines From Bill No:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(600, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "bILL NO"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnprnt
        '
        Me.btnprnt.Location = New System.Drawing.Point(354, 39)
        Me.btnprnt.Name = "btnprnt"
        Me.btnprnt.Size = New System.Drawing.Size(94, 26)
        Me.btnprnt.TabIndex = 7
        Me.btnprnt.Text = "Print Report"
        Me.btnprnt.UseVisualStyleBackColor = True
        '
        'Btnprnt2
        '
        Me.Btnprnt2.Location = New System.Drawing.Point(354, 275)
        Me.Btnprnt2.Name = "Btnprnt2"
        Me.Btnprnt2.Size = New System.Drawing.Size(94, 26)
        Me.Btnprnt2.TabIndex = 8
        Me.Btnprnt2.Text = "Print Report"
        Me.Btnprnt2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(2, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(374, 23)
        Me.Label18.TabIndex = 230
        Me.Label18.Text = "STAMPED  STATUS ON PURCHASE BILL NO."
        '
        'stampeditemsreport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(699, 510)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Btnprnt2)
        Me.Controls.Add(Me.btnprnt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pno)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Cmbsearch)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "stampeditemsreport"
        Me.Text = "::: STAMPED & UNSTAMPED MACHINE DETAILS BASE ON PURCHASE BILL NO."
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmbsearch As System.Windows.Forms.ComboBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents pno As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents colslno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmake1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmodel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmeslno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmake As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnprnt As System.Windows.Forms.Button
    Friend WithEvents Btnprnt2 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
