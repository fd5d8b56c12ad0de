<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activation1
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Activation1))
        Me.btnActivatepackage = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.gbxcopystock = New System.Windows.Forms.GroupBox()
        Me.Cbogst = New System.Windows.Forms.ComboBox()
        Me.btnupdate = New System.Windows.Forms.Button()
        Me.gbxcopystock.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnActivatepackage
        '
        Me.btnActivatepackage.BackColor = System.Drawing.Color.Snow
        Me.btnActivatepackage.Font = New System.Drawing.Font("Candara", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivatepackage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnActivatepackage.Location = New System.Drawing.Point(21, 47)
        Me.btnActivatepackage.Name = "btnActivatepackage"
        Me.btnActivatepackage.Size = New System.Drawing.Size(299, 34)
        Me.btnActivatepackage.TabIndex = 0
        Me.btnActivatepackage.Text = "Click Here To Activate Your package Now"
        Me.btnActivatepackage.UseVisualStyleBackColor = False
        Me.btnActivatepackage.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Candara", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblMsg.Location = New System.Drawing.Point(17, 21)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(27, 23)
        Me.lblMsg.TabIndex = 156
        Me.lblMsg.Text = "Hi"
        '
        'gbxcopystock
        '
        Me.gbxcopystock.BackColor = System.Drawing.Color.Transparent
        Me.gbxcopystock.Controls.Add(Me.Cbogst)
        Me.gbxcopystock.Controls.Add(Me.btnupdate)
        Me.gbxcopystock.Location = New System.Drawing.Point(12, 116)
        Me.gbxcopystock.Name = "gbxcopystock"
        Me.gbxcopystock.Size = New System.Drawing.Size(348, 86)
        Me.gbxcopystock.TabIndex = 161
        Me.gbxcopystock.TabStop = False
        Me.gbxcopystock.Text = "Tax Based On GST "
        '
        'Cbogst
        '
        Me.Cbogst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbogst.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbogst.FormattingEnabled = True
        Me.Cbogst.Items.AddRange(New Object() {"NO", "YES"})
        Me.Cbogst.Location = New System.Drawing.Point(30, 35)
        Me.Cbogst.Name = "Cbogst"
        Me.Cbogst.Size = New System.Drawing.Size(156, 25)
        Me.Cbogst.TabIndex = 179
        '
        'btnupdate
        '
        Me.btnupdate.BackColor = System.Drawing.Color.OliveDrab
        Me.btnupdate.BackgroundImage = CType(resources.GetObject("btnupdate.BackgroundImage"), System.Drawing.Image)
        Me.btnupdate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnupdate.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnupdate.Location = New System.Drawing.Point(230, 32)
        Me.btnupdate.Name = "btnupdate"
        Me.btnupdate.Size = New System.Drawing.Size(103, 30)
        Me.btnupdate.TabIndex = 5
        Me.btnupdate.Text = "Save"
        Me.btnupdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnupdate.UseVisualStyleBackColor = False
        '
        'Activation1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(373, 231)
        Me.Controls.Add(Me.gbxcopystock)
        Me.Controls.Add(Me.btnActivatepackage)
        Me.Controls.Add(Me.lblMsg)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Activation1"
        Me.Text = "Activation1"
        Me.TopMost = True
        Me.gbxcopystock.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnActivatepackage As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents gbxcopystock As System.Windows.Forms.GroupBox
    Friend WithEvents Cbogst As System.Windows.Forms.ComboBox
    Friend WithEvents btnupdate As System.Windows.Forms.Button
End Class
