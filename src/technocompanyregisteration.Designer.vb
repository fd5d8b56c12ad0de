<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class technocompanyregisteration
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcompany = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtregaddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtregphone = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtregmobile = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtregemail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtmobile = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txttin = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtdealershipno = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtrepairno = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtpissuedate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtwmmlno = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtidno = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txticon = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtt1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtt2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtt3 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtt4 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtt5 = New System.Windows.Forms.TextBox()
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.lblterms = New System.Windows.Forms.Label()
        Me.dgvterms = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcondition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblcode = New System.Windows.Forms.Label()
        CType(Me.dgvterms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company :"
        '
        'txtcompany
        '
        Me.txtcompany.Location = New System.Drawing.Point(160, 50)
        Me.txtcompany.ReadOnly = True
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(260, 26)
        Me.txtcompany.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Reg. Address :"
        '
        'txtregaddress
        '
        Me.txtregaddress.Multiline = True
        Me.txtregaddress.Location = New System.Drawing.Point(160, 85)
        Me.txtregaddress.Name = "txtregaddress"
        Me.txtregaddress.Size = New System.Drawing.Size(260, 50)
        Me.txtregaddress.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Reg. Phone :"
        '
        'txtregphone
        '
        Me.txtregphone.Location = New System.Drawing.Point(160, 144)
        Me.txtregphone.Name = "txtregphone"
        Me.txtregphone.Size = New System.Drawing.Size(260, 26)
        Me.txtregphone.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Reg. Mobile :"
        '
        'txtregmobile
        '
        Me.txtregmobile.Location = New System.Drawing.Point(160, 179)
        Me.txtregmobile.Name = "txtregmobile"
        Me.txtregmobile.Size = New System.Drawing.Size(260, 26)
        Me.txtregmobile.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Reg. Email :"
        '
        'txtregemail
        '
        Me.txtregemail.Location = New System.Drawing.Point(160, 214)
        Me.txtregemail.Name = "txtregemail"
        Me.txtregemail.Size = New System.Drawing.Size(260, 26)
        Me.txtregemail.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Address :"
        '
        'txtaddress
        '
        Me.txtaddress.Multiline = True
        Me.txtaddress.Location = New System.Drawing.Point(160, 249)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(260, 50)
        Me.txtaddress.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Phone :"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(160, 308)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(260, 26)
        Me.txtphone.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 347)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Mobile :"
        '
        'txtmobile
        '
        Me.txtmobile.Location = New System.Drawing.Point(160, 343)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New System.Drawing.Size(260, 26)
        Me.txtmobile.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 382)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Email :"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(160, 378)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(260, 26)
        Me.txtemail.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(450, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "TIN :"
        '
        'txttin
        '
        Me.txttin.Location = New System.Drawing.Point(590, 50)
        Me.txttin.Name = "txttin"
        Me.txttin.Size = New System.Drawing.Size(260, 26)
        Me.txttin.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(450, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "CST :"
        '
        'txtcst
        '
        Me.txtcst.Location = New System.Drawing.Point(590, 85)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(260, 26)
        Me.txtcst.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(450, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Dealership No :"
        '
        'txtdealershipno
        '
        Me.txtdealershipno.Location = New System.Drawing.Point(590, 120)
        Me.txtdealershipno.Name = "txtdealershipno"
        Me.txtdealershipno.Size = New System.Drawing.Size(260, 26)
        Me.txtdealershipno.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(450, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Repair No :"
        '
        'txtrepairno
        '
        Me.txtrepairno.Location = New System.Drawing.Point(590, 155)
        Me.txtrepairno.Name = "txtrepairno"
        Me.txtrepairno.Size = New System.Drawing.Size(260, 26)
        Me.txtrepairno.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(450, 194)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Issue Date :"
        '
        'dtpissuedate
        '
        Me.dtpissuedate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpissuedate.Location = New System.Drawing.Point(590, 190)
        Me.dtpissuedate.Name = "dtpissuedate"
        Me.dtpissuedate.Size = New System.Drawing.Size(260, 26)
        Me.dtpissuedate.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(450, 229)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "WMML No :"
        '
        'txtwmmlno
        '
        Me.txtwmmlno.Location = New System.Drawing.Point(590, 225)
        Me.txtwmmlno.Name = "txtwmmlno"
        Me.txtwmmlno.Size = New System.Drawing.Size(260, 26)
        Me.txtwmmlno.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(450, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "ID No :"
        '
        'txtidno
        '
        Me.txtidno.Location = New System.Drawing.Point(590, 260)
        Me.txtidno.Name = "txtidno"
        Me.txtidno.Size = New System.Drawing.Size(260, 26)
        Me.txtidno.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(450, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Logo :"
        '
        'txticon
        '
        Me.txticon.Location = New System.Drawing.Point(590, 295)
        Me.txticon.Name = "txticon"
        Me.txticon.Size = New System.Drawing.Size(260, 26)
        Me.txticon.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(450, 334)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Line 1 :"
        '
        'txtt1
        '
        Me.txtt1.Location = New System.Drawing.Point(590, 330)
        Me.txtt1.Name = "txtt1"
        Me.txtt1.Size = New System.Drawing.Size(260, 26)
        Me.txtt1.TabIndex = 35
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(450, 369)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Line 2 :"
        '
        'txtt2
        '
        Me.txtt2.Location = New System.Drawing.Point(590, 365)
        Me.txtt2.Name = "txtt2"
        Me.txtt2.Size = New System.Drawing.Size(260, 26)
        Me.txtt2.TabIndex = 37
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(450, 404)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Line 3 :"
        '
        'txtt3
        '
        Me.txtt3.Location = New System.Drawing.Point(590, 400)
        Me.txtt3.Name = "txtt3"
        Me.txtt3.Size = New System.Drawing.Size(260, 26)
        Me.txtt3.TabIndex = 39
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(450, 439)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Line 4 :"
        '
        'txtt4
        '
        Me.txtt4.Location = New System.Drawing.Point(590, 435)
        Me.txtt4.Name = "txtt4"
        Me.txtt4.Size = New System.Drawing.Size(260, 26)
        Me.txtt4.TabIndex = 41
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(450, 474)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Line 5 :"
        '
        'txtt5
        '
        Me.txtt5.Location = New System.Drawing.Point(590, 470)
        Me.txtt5.Name = "txtt5"
        Me.txtt5.Size = New System.Drawing.Size(260, 26)
        Me.txtt5.TabIndex = 43
        '
        'lbltitle
        '
        Me.lbltitle.AutoSize = True
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltitle.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Red
        Me.lbltitle.Location = New System.Drawing.Point(7, 7)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.TabIndex = 99
        Me.lbltitle.Text = "Company Master"
        '
        'lblterms
        '
        Me.lblterms.AutoSize = True
        Me.lblterms.Location = New System.Drawing.Point(20, 430)
        Me.lblterms.Name = "lblterms"
        Me.lblterms.TabIndex = 60
        Me.lblterms.Text = "Terms and Conditions :"
        '
        'dgvterms
        '
        Me.dgvterms.BackgroundColor = System.Drawing.Color.White
        Me.dgvterms.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.colcondition})
        Me.dgvterms.Location = New System.Drawing.Point(20, 455)
        Me.dgvterms.Name = "dgvterms"
        Me.dgvterms.RowHeadersVisible = False
        Me.dgvterms.Size = New System.Drawing.Size(400, 150)
        Me.dgvterms.TabIndex = 61
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.Visible = False
        '
        'colcondition
        '
        Me.colcondition.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colcondition.HeaderText = "Condition"
        Me.colcondition.Name = "colcondition"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(590, 560)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 32)
        Me.btnSave.TabIndex = 62
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(700, 560)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 32)
        Me.btnClear.TabIndex = 63
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblcode
        '
        Me.lblcode.AutoSize = True
        Me.lblcode.Location = New System.Drawing.Point(200, 10)
        Me.lblcode.Name = "lblcode"
        Me.lblcode.TabIndex = 64
        Me.lblcode.Visible = False
        '
        'technocompanyregisteration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(870, 620)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtregaddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtregphone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtregmobile)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtregemail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtphone)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtmobile)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txttin)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtcst)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtdealershipno)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtrepairno)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.dtpissuedate)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtwmmlno)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtidno)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txticon)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtt1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtt2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtt3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtt4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtt5)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.lblterms)
        Me.Controls.Add(Me.dgvterms)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblcode)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "technocompanyregisteration"
        Me.Text = "Company Master"
        CType(Me.dgvterms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtregaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtregphone As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtregmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtregemail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttin As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcst As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtdealershipno As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtrepairno As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpissuedate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtwmmlno As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtidno As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txticon As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtt3 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtt4 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtt5 As System.Windows.Forms.TextBox
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblterms As System.Windows.Forms.Label
    Friend WithEvents dgvterms As System.Windows.Forms.DataGridView
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcondition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblcode As System.Windows.Forms.Label
End Class
