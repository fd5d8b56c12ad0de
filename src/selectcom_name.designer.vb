<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectcom_name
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
        Me.cmbcompany = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnselect = New System.Windows.Forms.Button()
        Me.btncreate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbcompany
        '
        Me.cmbcompany.FormattingEnabled = True
        Me.cmbcompany.Location = New System.Drawing.Point(135, 197)
        Me.cmbcompany.Name = "cmbcompany"
        Me.cmbcompany.Size = New System.Drawing.Size(274, 28)
        Me.cmbcompany.TabIndex = 1
        Me.cmbcompany.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Company"
        Me.Label1.Visible = False
        '
        'btnselect
        '
        Me.btnselect.Location = New System.Drawing.Point(415, 199)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(60, 27)
        Me.btnselect.TabIndex = 3
        Me.btnselect.Text = "Go"
        Me.btnselect.UseVisualStyleBackColor = True
        Me.btnselect.Visible = False
        '
        'btncreate
        '
        Me.btncreate.Location = New System.Drawing.Point(159, 259)
        Me.btncreate.Name = "btncreate"
        Me.btncreate.Size = New System.Drawing.Size(212, 27)
        Me.btncreate.TabIndex = 4
        Me.btncreate.Text = "Create Comapny"
        Me.btncreate.UseVisualStyleBackColor = True
        Me.btncreate.Visible = False
        '
        'selectcom_name
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 420)
        Me.Controls.Add(Me.btncreate)
        Me.Controls.Add(Me.btnselect)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbcompany)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "selectcom_name"
        Me.Text = "selectcom_name"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbcompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents btncreate As System.Windows.Forms.Button
End Class
