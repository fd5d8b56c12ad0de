<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCompany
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbcompany = New System.Windows.Forms.TextBox()
        Me.lbldbpath = New System.Windows.Forms.Label()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.lbldatasourse = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbcompany)
        Me.GroupBox1.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(556, 85)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter  Company Name"
        '
        'cmbcompany
        '
        Me.cmbcompany.Location = New System.Drawing.Point(6, 30)
        Me.cmbcompany.Name = "cmbcompany"
        Me.cmbcompany.Size = New System.Drawing.Size(545, 31)
        Me.cmbcompany.TabIndex = 0
        '
        'lbldbpath
        '
        Me.lbldbpath.AutoSize = True
        Me.lbldbpath.Location = New System.Drawing.Point(14, 100)
        Me.lbldbpath.Name = "lbldbpath"
        Me.lbldbpath.Size = New System.Drawing.Size(18, 20)
        Me.lbldbpath.TabIndex = 1
        Me.lbldbpath.Text = "0"
        Me.lbldbpath.Visible = False
        '
        'btnapply
        '
        Me.btnapply.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnapply.Location = New System.Drawing.Point(574, 43)
        Me.btnapply.Name = "btnapply"
        Me.btnapply.Size = New System.Drawing.Size(57, 30)
        Me.btnapply.TabIndex = 2
        Me.btnapply.Text = "Go"
        Me.btnapply.UseVisualStyleBackColor = False
        '
        'lbldatasourse
        '
        Me.lbldatasourse.AutoSize = True
        Me.lbldatasourse.Location = New System.Drawing.Point(152, 100)
        Me.lbldatasourse.Name = "lbldatasourse"
        Me.lbldatasourse.Size = New System.Drawing.Size(19, 20)
        Me.lbldatasourse.TabIndex = 3
        Me.lbldatasourse.Text = "#"
        Me.lbldatasourse.Visible = False
        '
        'SelectCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(637, 119)
        Me.Controls.Add(Me.lbldatasourse)
        Me.Controls.Add(Me.btnapply)
        Me.Controls.Add(Me.lbldbpath)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectCompany"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbldbpath As System.Windows.Forms.Label
    Friend WithEvents btnapply As System.Windows.Forms.Button
    Friend WithEvents lbldatasourse As System.Windows.Forms.Label
    Public WithEvents cmbcompany As System.Windows.Forms.TextBox
End Class
