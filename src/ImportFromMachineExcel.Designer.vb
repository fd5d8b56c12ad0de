<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportFromMachineExcel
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
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.txtexcelPath = New System.Windows.Forms.TextBox
        Me.Browse = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.txtExelSheetName = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(12, 50)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(834, 354)
        Me.dgv.TabIndex = 0
        '
        'txtexcelPath
        '
        Me.txtexcelPath.Location = New System.Drawing.Point(12, 24)
        Me.txtexcelPath.Name = "txtexcelPath"
        Me.txtexcelPath.Size = New System.Drawing.Size(453, 20)
        Me.txtexcelPath.TabIndex = 1
        '
        'Browse
        '
        Me.Browse.Location = New System.Drawing.Point(485, 21)
        Me.Browse.Name = "Browse"
        Me.Browse.Size = New System.Drawing.Size(75, 23)
        Me.Browse.TabIndex = 2
        Me.Browse.Text = "Browse"
        Me.Browse.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(566, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Import"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(647, 21)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(100, 20)
        Me.txtPath.TabIndex = 4
        '
        'txtExelSheetName
        '
        Me.txtExelSheetName.Location = New System.Drawing.Point(13, 411)
        Me.txtExelSheetName.Name = "txtExelSheetName"
        Me.txtExelSheetName.Size = New System.Drawing.Size(207, 20)
        Me.txtExelSheetName.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(236, 411)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ImportFromMachineExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 440)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtExelSheetName)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Browse)
        Me.Controls.Add(Me.txtexcelPath)
        Me.Controls.Add(Me.dgv)
        Me.Name = "ImportFromMachineExcel"
        Me.Text = "ImportFromMachineExcel"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents txtexcelPath As System.Windows.Forms.TextBox
    Friend WithEvents Browse As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents txtExelSheetName As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
