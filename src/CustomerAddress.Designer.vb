<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerAddress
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcompany = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtmodel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtmeslno = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txttin = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtbillmobile = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtbillemail = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtShipaddress = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtshplace = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShphone = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtshmobile = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtshemail = New System.Windows.Forms.TextBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Name :"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(107, 15)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(280, 20)
        Me.txtName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Make :"
        '
        'txtcompany
        '
        Me.txtcompany.Location = New System.Drawing.Point(107, 45)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(280, 20)
        Me.txtcompany.TabIndex = 1
        Me.txtcompany.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Model :"
        '
        'txtmodel
        '
        Me.txtmodel.Location = New System.Drawing.Point(107, 75)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.Size = New System.Drawing.Size(280, 20)
        Me.txtmodel.TabIndex = 2
        Me.txtmodel.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "MeSlno :"
        '
        'txtmeslno
        '
        Me.txtmeslno.Location = New System.Drawing.Point(107, 105)
        Me.txtmeslno.Name = "txtmeslno"
        Me.txtmeslno.Size = New System.Drawing.Size(280, 20)
        Me.txtmeslno.TabIndex = 3
        Me.txtmeslno.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Address :"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(107, 135)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(280, 20)
        Me.txtaddress.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Place :"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(107, 165)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(280, 20)
        Me.txtplace.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Phone :"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(107, 195)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(280, 20)
        Me.txtphone.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "TIN :"
        '
        'txttin
        '
        Me.txttin.Location = New System.Drawing.Point(107, 225)
        Me.txttin.Name = "txttin"
        Me.txttin.Size = New System.Drawing.Size(280, 20)
        Me.txttin.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 258)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "CST :"
        '
        'txtcst
        '
        Me.txtcst.Location = New System.Drawing.Point(107, 255)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(280, 20)
        Me.txtcst.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Bill Mobile :"
        '
        'txtbillmobile
        '
        Me.txtbillmobile.Location = New System.Drawing.Point(107, 285)
        Me.txtbillmobile.Name = "txtbillmobile"
        Me.txtbillmobile.Size = New System.Drawing.Size(280, 20)
        Me.txtbillmobile.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 318)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Bill Email :"
        '
        'txtbillemail
        '
        Me.txtbillemail.Location = New System.Drawing.Point(107, 315)
        Me.txtbillemail.Name = "txtbillemail"
        Me.txtbillemail.Size = New System.Drawing.Size(280, 20)
        Me.txtbillemail.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(412, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Ship Address :"
        '
        'txtShipaddress
        '
        Me.txtShipaddress.Location = New System.Drawing.Point(507, 135)
        Me.txtShipaddress.Name = "txtShipaddress"
        Me.txtShipaddress.Size = New System.Drawing.Size(280, 20)
        Me.txtShipaddress.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(412, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Ship Place :"
        '
        'txtshplace
        '
        Me.txtshplace.Location = New System.Drawing.Point(507, 165)
        Me.txtshplace.Name = "txtshplace"
        Me.txtshplace.Size = New System.Drawing.Size(280, 20)
        Me.txtshplace.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(412, 198)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Ship Phone :"
        '
        'txtShphone
        '
        Me.txtShphone.Location = New System.Drawing.Point(507, 195)
        Me.txtShphone.Name = "txtShphone"
        Me.txtShphone.Size = New System.Drawing.Size(280, 20)
        Me.txtShphone.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(412, 228)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Ship Mobile :"
        '
        'txtshmobile
        '
        Me.txtshmobile.Location = New System.Drawing.Point(507, 225)
        Me.txtshmobile.Name = "txtshmobile"
        Me.txtshmobile.Size = New System.Drawing.Size(280, 20)
        Me.txtshmobile.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(412, 258)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Ship Email :"
        '
        'txtshemail
        '
        Me.txtshemail.Location = New System.Drawing.Point(507, 255)
        Me.txtshemail.Name = "txtshemail"
        Me.txtshemail.Size = New System.Drawing.Size(280, 20)
        Me.txtshemail.TabIndex = 15
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(507, 355)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(90, 28)
        Me.btnUpdate.TabIndex = 16
        Me.btnUpdate.Text = "&Update"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(607, 355)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "&Close"
        '
        'CustomerAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtmodel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtmeslno)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtplace)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtphone)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txttin)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtcst)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtbillmobile)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtbillemail)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtShipaddress)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtshplace)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtShphone)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtshmobile)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtshemail)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "CustomerAddress"
        Me.Text = "Customer Address"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtmeslno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txttin As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtcst As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtbillmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtbillemail As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtShipaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtshplace As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtShphone As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtshmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtshemail As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
