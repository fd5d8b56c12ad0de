<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bankchequedetails
    Inherits chequedetails

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbostate = New System.Windows.Forms.ComboBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.colmode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 46)
        Me.Label3.Size = New System.Drawing.Size(46, 19)
        Me.Label3.Text = "Bank:"
        Me.Label3.Name = "Label3"
        '
        'cbobank
        '
        Me.cbobank.Location = New System.Drawing.Point(70, 42)
        Me.cbobank.Size = New System.Drawing.Size(160, 26)
        Me.cbobank.TabIndex = 1
        Me.cbobank.Name = "cbobank"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 46)
        Me.Label4.Size = New System.Drawing.Size(62, 19)
        Me.Label4.Text = "Branch:"
        Me.Label4.Name = "Label4"
        '
        'cbobranch
        '
        Me.cbobranch.Location = New System.Drawing.Point(305, 42)
        Me.cbobranch.Size = New System.Drawing.Size(150, 26)
        Me.cbobranch.TabIndex = 2
        Me.cbobranch.Name = "cbobranch"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(465, 46)
        Me.Label5.Size = New System.Drawing.Size(95, 19)
        Me.Label5.Text = "Account No:"
        Me.Label5.Name = "Label5"
        '
        'cboaccno
        '
        Me.cboaccno.Location = New System.Drawing.Point(565, 42)
        Me.cboaccno.Size = New System.Drawing.Size(160, 26)
        Me.cboaccno.TabIndex = 3
        Me.cboaccno.Name = "cboaccno"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(735, 46)
        Me.Label6.Size = New System.Drawing.Size(57, 19)
        Me.Label6.Text = "Status:"
        Me.Label6.Name = "Label6"
        '
        'cbostate
        '
        Me.cbostate.Location = New System.Drawing.Point(795, 42)
        Me.cbostate.Size = New System.Drawing.Size(120, 26)
        Me.cbostate.TabIndex = 4
        Me.cbostate.Items.AddRange(New Object() {"Pending", "Passed", "Cancelled"})
        Me.cbostate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbostate.Name = "cbostate"
        '
        'Label1, dtp1, Label2, dtp2 (chequedetails') on the second row
        '
        Me.Label1.Location = New System.Drawing.Point(13, 86)
        Me.dtp1.Location = New System.Drawing.Point(70, 82)
        Me.dtp1.TabIndex = 5
        Me.Label2.Location = New System.Drawing.Point(205, 86)
        Me.dtp2.Location = New System.Drawing.Point(240, 82)
        Me.dtp2.TabIndex = 6
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(385, 79)
        Me.btnsearch.Size = New System.Drawing.Size(100, 32)
        Me.btnsearch.TabIndex = 7
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        Me.btnsearch.Name = "btnsearch"
        '
        'dgv
        '
        Me.dgv.Columns.Insert(0, Me.colmode)
        Me.dgv.Columns.Insert(1, Me.coltype)
        Me.dgv.Location = New System.Drawing.Point(12, 120)
        '
        'colmode
        '
        Me.colmode.HeaderText = "Mode"
        Me.colmode.Name = "colmode"
        Me.colmode.ReadOnly = True
        Me.colmode.Visible = False
        '
        'coltype
        '
        Me.coltype.HeaderText = "Type"
        Me.coltype.Name = "coltype"
        Me.coltype.ReadOnly = True
        Me.coltype.Width = 90
        '
        'Bankchequedetails
        '
        Me.ClientSize = New System.Drawing.Size(1020, 560)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.cbostate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboaccno)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbobranch)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbobank)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Bankchequedetails"
        Me.Text = "Bank Cheque Details"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbobank As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbobranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboaccno As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbostate As System.Windows.Forms.ComboBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents colmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltype As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
