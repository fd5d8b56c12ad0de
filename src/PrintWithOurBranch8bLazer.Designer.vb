<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintWithOurBranch8bLazer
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
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.Bt_Exit = New System.Windows.Forms.Button
        Me.Bt_Print = New System.Windows.Forms.Button
        Me.btPrint = New System.Windows.Forms.Button
        Me.lblBranch = New System.Windows.Forms.Label
        Me.balancepayment1 = New evleto.balancepayment
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(892, 509)
        Me.CrystalReportViewer1.TabIndex = 0
        '
        'Bt_Exit
        '
        Me.Bt_Exit.Location = New System.Drawing.Point(546, 0)
        Me.Bt_Exit.Name = "Bt_Exit"
        Me.Bt_Exit.Size = New System.Drawing.Size(75, 23)
        Me.Bt_Exit.TabIndex = 40
        Me.Bt_Exit.Text = "E&xit"
        Me.Bt_Exit.UseVisualStyleBackColor = True
        Me.Bt_Exit.Visible = False
        '
        'Bt_Print
        '
        Me.Bt_Print.Location = New System.Drawing.Point(456, 0)
        Me.Bt_Print.Name = "Bt_Print"
        Me.Bt_Print.Size = New System.Drawing.Size(75, 23)
        Me.Bt_Print.TabIndex = 39
        Me.Bt_Print.Text = "&Print"
        Me.Bt_Print.UseVisualStyleBackColor = True
        Me.Bt_Print.Visible = False
        '
        'btPrint
        '
        Me.btPrint.Location = New System.Drawing.Point(364, 0)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 23)
        Me.btPrint.TabIndex = 38
        Me.btPrint.Text = "Pre&view"
        Me.btPrint.UseVisualStyleBackColor = True
        Me.btPrint.Visible = False
        '
        'lblBranch
        '
        Me.lblBranch.AutoSize = True
        Me.lblBranch.Location = New System.Drawing.Point(641, 5)
        Me.lblBranch.Name = "lblBranch"
        Me.lblBranch.Size = New System.Drawing.Size(13, 13)
        Me.lblBranch.TabIndex = 41
        Me.lblBranch.Text = "0"
        '
        'PrintWithOurBranch8bLazer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 509)
        Me.Controls.Add(Me.lblBranch)
        Me.Controls.Add(Me.Bt_Exit)
        Me.Controls.Add(Me.Bt_Print)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Name = "PrintWithOurBranch8bLazer"
        Me.Text = "PrintWithOurBranch8bLazer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Bt_Exit As System.Windows.Forms.Button
    Friend WithEvents Bt_Print As System.Windows.Forms.Button
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents lblBranch As System.Windows.Forms.Label
    Friend WithEvents balancepayment1 As evleto.balancepayment
End Class
