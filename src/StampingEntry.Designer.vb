<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampingEntry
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtexcelPath = New System.Windows.Forms.TextBox()
        Me.Browse = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExelSheetName = New System.Windows.Forms.TextBox()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Excel File :"
        Me.Label1.AutoSize = True
        '
        'txtexcelPath
        '
        Me.txtexcelPath.Location = New System.Drawing.Point(110, 12)
        Me.txtexcelPath.Name = "txtexcelPath"
        Me.txtexcelPath.Size = New System.Drawing.Size(520, 25)
        Me.txtexcelPath.TabIndex = 1
        Me.txtexcelPath.ReadOnly = True
        '
        'Browse
        '
        Me.Browse.Location = New System.Drawing.Point(640, 10)
        Me.Browse.Name = "Browse"
        Me.Browse.Size = New System.Drawing.Size(90, 30)
        Me.Browse.TabIndex = 2
        Me.Browse.Text = "Browse"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sheet Name :"
        Me.Label2.AutoSize = True
        '
        'txtExelSheetName
        '
        Me.txtExelSheetName.Location = New System.Drawing.Point(110, 47)
        Me.txtExelSheetName.Name = "txtExelSheetName"
        Me.txtExelSheetName.Size = New System.Drawing.Size(200, 25)
        Me.txtExelSheetName.TabIndex = 4
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(330, 47)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(100, 25)
        Me.txtPath.TabIndex = 5
        Me.txtPath.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(640, 45)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(90, 30)
        Me.btnLoad.TabIndex = 6
        Me.btnLoad.Text = "Load"
        '
        'dgv
        '
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(12, 85)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(905, 415)
        Me.dgv.TabIndex = 7
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.RowHeadersVisible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 515)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Columns: company, model, meslno, stampdate, certno, panchayath, lmo, lmoregion"
        Me.Label3.AutoSize = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(727, 510)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(827, 510)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        'StampingEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 560)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.txtExelSheetName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Browse)
        Me.Controls.Add(Me.txtexcelPath)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "StampingEntry"
        Me.Text = "Stamping Entry"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtexcelPath As System.Windows.Forms.TextBox
    Friend WithEvents Browse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtExelSheetName As System.Windows.Forms.TextBox
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
