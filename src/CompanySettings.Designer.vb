<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanySettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompanySettings))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtsalesNative = New System.Windows.Forms.TextBox
        Me.txtpurchasesNativeplace = New System.Windows.Forms.TextBox
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt8b = New System.Windows.Forms.TextBox
        Me.txt8D = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDefaultFormtype = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbCmpNo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbPrint = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbIncentive = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbSlNO = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPrintName = New System.Windows.Forms.TextBox
        Me.cmbService = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbEngineer = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnstateadd = New System.Windows.Forms.Button
        Me.cboprintpro = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbobilltype = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt28 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt18 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtonlinecon = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboone_inv = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtstart_inv = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(73, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nativeplace in Sales Entry:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nativeplace in Purchase Entry:"
        '
        'txtsalesNative
        '
        Me.txtsalesNative.Location = New System.Drawing.Point(249, 19)
        Me.txtsalesNative.Name = "txtsalesNative"
        Me.txtsalesNative.Size = New System.Drawing.Size(142, 25)
        Me.txtsalesNative.TabIndex = 2
        Me.txtsalesNative.Text = "Kerala"
        '
        'txtpurchasesNativeplace
        '
        Me.txtpurchasesNativeplace.Location = New System.Drawing.Point(249, 53)
        Me.txtpurchasesNativeplace.Name = "txtpurchasesNativeplace"
        Me.txtpurchasesNativeplace.Size = New System.Drawing.Size(142, 25)
        Me.txtpurchasesNativeplace.TabIndex = 3
        Me.txtpurchasesNativeplace.Text = "Kerala"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(537, 506)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 27)
        Me.btnSubmit.TabIndex = 4
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(230, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Invoice Number Strats For Form8D:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Invoice Number Starts For Form8B:"
        '
        'txt8b
        '
        Me.txt8b.Location = New System.Drawing.Point(249, 83)
        Me.txt8b.Name = "txt8b"
        Me.txt8b.Size = New System.Drawing.Size(142, 25)
        Me.txt8b.TabIndex = 7
        Me.txt8b.Text = "0"
        '
        'txt8D
        '
        Me.txt8D.Location = New System.Drawing.Point(249, 115)
        Me.txt8D.Name = "txt8D"
        Me.txt8D.Size = New System.Drawing.Size(142, 25)
        Me.txt8D.TabIndex = 8
        Me.txt8D.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(69, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Default Form Type in Sales:"
        '
        'cboDefaultFormtype
        '
        Me.cboDefaultFormtype.FormattingEnabled = True
        Me.cboDefaultFormtype.Items.AddRange(New Object() {"Form8", "Form8b"})
        Me.cboDefaultFormtype.Location = New System.Drawing.Point(249, 145)
        Me.cboDefaultFormtype.Name = "cboDefaultFormtype"
        Me.cboDefaultFormtype.Size = New System.Drawing.Size(142, 25)
        Me.cboDefaultFormtype.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(421, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 17)
        Me.Label6.TabIndex = 11
        '
        'cmbCmpNo
        '
        Me.cmbCmpNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCmpNo.FormattingEnabled = True
        Me.cmbCmpNo.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbCmpNo.Location = New System.Drawing.Point(249, 177)
        Me.cmbCmpNo.Name = "cmbCmpNo"
        Me.cmbCmpNo.Size = New System.Drawing.Size(142, 25)
        Me.cmbCmpNo.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(243, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Auto Generate Complaint Register No:"
        '
        'cmbPrint
        '
        Me.cmbPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrint.FormattingEnabled = True
        Me.cmbPrint.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbPrint.Location = New System.Drawing.Point(249, 209)
        Me.cmbPrint.Name = "cmbPrint"
        Me.cmbPrint.Size = New System.Drawing.Size(142, 25)
        Me.cmbPrint.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(231, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Sale Print Without Company Name :"
        '
        'cmbIncentive
        '
        Me.cmbIncentive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncentive.FormattingEnabled = True
        Me.cmbIncentive.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbIncentive.Location = New System.Drawing.Point(249, 240)
        Me.cmbIncentive.Name = "cmbIncentive"
        Me.cmbIncentive.Size = New System.Drawing.Size(142, 25)
        Me.cmbIncentive.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(80, 241)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(167, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Add Incentive In Service :"
        '
        'cmbSlNO
        '
        Me.cmbSlNO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSlNO.FormattingEnabled = True
        Me.cmbSlNO.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbSlNO.Location = New System.Drawing.Point(249, 272)
        Me.cmbSlNO.Name = "cmbSlNO"
        Me.cmbSlNO.Size = New System.Drawing.Size(142, 25)
        Me.cmbSlNO.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(68, 274)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Purchase Without MeSlNo :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(139, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "PrePrint Name :"
        '
        'txtPrintName
        '
        Me.txtPrintName.Location = New System.Drawing.Point(249, 304)
        Me.txtPrintName.Name = "txtPrintName"
        Me.txtPrintName.Size = New System.Drawing.Size(142, 25)
        Me.txtPrintName.TabIndex = 20
        '
        'cmbService
        '
        Me.cmbService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbService.FormattingEnabled = True
        Me.cmbService.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbService.Location = New System.Drawing.Point(249, 334)
        Me.cmbService.Name = "cmbService"
        Me.cmbService.Size = New System.Drawing.Size(142, 25)
        Me.cmbService.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(24, 337)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(223, 17)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Machine Wise Complaint Register :"
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbModel.Location = New System.Drawing.Point(249, 365)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(142, 25)
        Me.cmbModel.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(144, 368)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 17)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Update Model :"
        '
        'cmbEngineer
        '
        Me.cmbEngineer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEngineer.FormattingEnabled = True
        Me.cmbEngineer.Items.AddRange(New Object() {"TRUE", "FALSE"})
        Me.cmbEngineer.Location = New System.Drawing.Point(249, 395)
        Me.cmbEngineer.Name = "cmbEngineer"
        Me.cmbEngineer.Size = New System.Drawing.Size(142, 25)
        Me.cmbEngineer.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(47, 398)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 17)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Engineer Wise Manufacturing :"
        '
        'btnstateadd
        '
        Me.btnstateadd.BackColor = System.Drawing.Color.Ivory
        Me.btnstateadd.BackgroundImage = CType(resources.GetObject("btnstateadd.BackgroundImage"), System.Drawing.Image)
        Me.btnstateadd.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnstateadd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnstateadd.Location = New System.Drawing.Point(7, 520)
        Me.btnstateadd.Name = "btnstateadd"
        Me.btnstateadd.Size = New System.Drawing.Size(123, 30)
        Me.btnstateadd.TabIndex = 149
        Me.btnstateadd.Text = "Add State"
        Me.btnstateadd.UseVisualStyleBackColor = False
        Me.btnstateadd.Visible = False
        '
        'cboprintpro
        '
        Me.cboprintpro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboprintpro.FormattingEnabled = True
        Me.cboprintpro.Items.AddRange(New Object() {"NO", "YES"})
        Me.cboprintpro.Location = New System.Drawing.Point(249, 425)
        Me.cboprintpro.Name = "cboprintpro"
        Me.cboprintpro.Size = New System.Drawing.Size(142, 25)
        Me.cboprintpro.TabIndex = 151
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(129, 428)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 17)
        Me.Label15.TabIndex = 150
        Me.Label15.Text = "Slno based print :"
        '
        'cbobilltype
        '
        Me.cbobilltype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobilltype.FormattingEnabled = True
        Me.cbobilltype.Items.AddRange(New Object() {"NO", "YES"})
        Me.cbobilltype.Location = New System.Drawing.Point(249, 456)
        Me.cbobilltype.Name = "cbobilltype"
        Me.cbobilltype.Size = New System.Drawing.Size(142, 25)
        Me.cbobilltype.TabIndex = 153
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(88, 459)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(155, 17)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "Is Bill Type Compound?"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.txt28)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txt18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 479)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 37)
        Me.GroupBox1.TabIndex = 154
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invoice Settings"
        '
        'txt28
        '
        Me.txt28.Location = New System.Drawing.Point(295, 10)
        Me.txt28.Name = "txt28"
        Me.txt28.Size = New System.Drawing.Size(66, 25)
        Me.txt28.TabIndex = 158
        Me.txt28.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(241, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 17)
        Me.Label18.TabIndex = 157
        Me.Label18.Text = "Spare :"
        '
        'txt18
        '
        Me.txt18.Location = New System.Drawing.Point(167, 11)
        Me.txt18.Name = "txt18"
        Me.txt18.Size = New System.Drawing.Size(66, 25)
        Me.txt18.TabIndex = 156
        Me.txt18.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(99, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 17)
        Me.Label17.TabIndex = 155
        Me.Label17.Text = "Machine :"
        '
        'txtonlinecon
        '
        Me.txtonlinecon.Location = New System.Drawing.Point(523, 16)
        Me.txtonlinecon.Name = "txtonlinecon"
        Me.txtonlinecon.Size = New System.Drawing.Size(240, 25)
        Me.txtonlinecon.TabIndex = 156
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(394, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 17)
        Me.Label19.TabIndex = 155
        Me.Label19.Text = "Online Connection"
        '
        'cboone_inv
        '
        Me.cboone_inv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboone_inv.FormattingEnabled = True
        Me.cboone_inv.Items.AddRange(New Object() {"NO", "YES"})
        Me.cboone_inv.Location = New System.Drawing.Point(523, 47)
        Me.cboone_inv.Name = "cboone_inv"
        Me.cboone_inv.Size = New System.Drawing.Size(142, 25)
        Me.cboone_inv.TabIndex = 158
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(439, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.TabIndex = 157
        Me.Label20.Text = "one_InvNo:"
        '
        'txtstart_inv
        '
        Me.txtstart_inv.Location = New System.Drawing.Point(523, 79)
        Me.txtstart_inv.Name = "txtstart_inv"
        Me.txtstart_inv.Size = New System.Drawing.Size(142, 25)
        Me.txtstart_inv.TabIndex = 160
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(449, 82)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 17)
        Me.Label21.TabIndex = 159
        Me.Label21.Text = "Start_Inv:"
        '
        'CompanySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 545)
        Me.Controls.Add(Me.txtstart_inv)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cboone_inv)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtonlinecon)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cbobilltype)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboprintpro)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnstateadd)
        Me.Controls.Add(Me.cmbEngineer)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbModel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbService)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPrintName)
        Me.Controls.Add(Me.cmbSlNO)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbIncentive)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbPrint)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbCmpNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboDefaultFormtype)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt8D)
        Me.Controls.Add(Me.txt8b)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.txtpurchasesNativeplace)
        Me.Controls.Add(Me.txtsalesNative)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "CompanySettings"
        Me.Text = "CompanySettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtsalesNative As System.Windows.Forms.TextBox
    Friend WithEvents txtpurchasesNativeplace As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt8b As System.Windows.Forms.TextBox
    Friend WithEvents txt8D As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultFormtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbCmpNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPrint As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbIncentive As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSlNO As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrintName As System.Windows.Forms.TextBox
    Friend WithEvents cmbService As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbEngineer As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnstateadd As System.Windows.Forms.Button
    Friend WithEvents cboprintpro As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbobilltype As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt28 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt18 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtonlinecon As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboone_inv As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtstart_inv As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
