Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class complaintregister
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(complaintregister))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.bntselect1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colcustc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colph = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colduedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colservicestatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coladdress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCustID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtmodelm = New System.Windows.Forms.TextBox()
        Me.txtslnom = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblcomplaint = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcompanym = New System.Windows.Forms.TextBox()
        Me.dtpdate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcnamem = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSCustID = New System.Windows.Forms.TextBox()
        Me.txtservicestatus = New System.Windows.Forms.TextBox()
        Me.txtwithspare = New System.Windows.Forms.TextBox()
        Me.txtamcdate = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblcno = New System.Windows.Forms.Label()
        Me.Btnregister = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbold = New System.Windows.Forms.RadioButton()
        Me.Rbnew = New System.Windows.Forms.RadioButton()
        Me.lblall = New System.Windows.Forms.Label()
        Me.gpall = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcnameall = New System.Windows.Forms.TextBox()
        Me.txtcname = New System.Windows.Forms.TextBox()
        Me.txtcomplaint = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblAmc = New System.Windows.Forms.Label()
        Me.gpamc = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComplaintRegno = New System.Windows.Forms.TextBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnonline = New System.Windows.Forms.Button()
        Me.cmbonline = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gpall.SuspendLayout()
        Me.gpamc.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntselect1, Me.colcustc, Me.colcname, Me.colph, Me.colComany, Me.colmodel, Me.colslno, Me.colamc, Me.colduedate, Me.colwithspare, Me.colservicestatus, Me.coladdress, Me.colCustID})
        Me.dgv.Location = New System.Drawing.Point(17, 66)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(899, 214)
        Me.dgv.TabIndex = 5
        '
        'bntselect1
        '
        Me.bntselect1.FillWeight = 0.001027826!
        Me.bntselect1.HeaderText = ""
        Me.bntselect1.Name = "bntselect1"
        Me.bntselect1.ReadOnly = True
        Me.bntselect1.Text = "Select"
        Me.bntselect1.UseColumnTextForButtonValue = True
        Me.bntselect1.Width = 80
        '
        'colcustc
        '
        Me.colcustc.FillWeight = 0.01043854!
        Me.colcustc.HeaderText = "Customer "
        Me.colcustc.Name = "colcustc"
        Me.colcustc.ReadOnly = True
        Me.colcustc.Width = 200
        '
        'colcname
        '
        Me.colcname.FillWeight = 0.0504949!
        Me.colcname.HeaderText = "Place"
        Me.colcname.Name = "colcname"
        Me.colcname.ReadOnly = True
        Me.colcname.Width = 170
        '
        'colph
        '
        Me.colph.FillWeight = 0.2477725!
        Me.colph.HeaderText = "Phone"
        Me.colph.Name = "colph"
        Me.colph.ReadOnly = True
        '
        'colComany
        '
        Me.colComany.FillWeight = 29.57104!
        Me.colComany.HeaderText = "Make"
        Me.colComany.Name = "colComany"
        Me.colComany.ReadOnly = True
        Me.colComany.Visible = False
        Me.colComany.Width = 125
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 145.6365!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Visible = False
        Me.colmodel.Width = 125
        '
        'colslno
        '
        Me.colslno.FillWeight = 717.259!
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Visible = False
        Me.colslno.Width = 125
        '
        'colamc
        '
        Me.colamc.HeaderText = "Amc Status"
        Me.colamc.Name = "colamc"
        Me.colamc.ReadOnly = True
        Me.colamc.Visible = False
        '
        'colduedate
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colduedate.DefaultCellStyle = DataGridViewCellStyle2
        Me.colduedate.HeaderText = "DueDate"
        Me.colduedate.Name = "colduedate"
        Me.colduedate.ReadOnly = True
        Me.colduedate.Visible = False
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        Me.colwithspare.Visible = False
        '
        'colservicestatus
        '
        Me.colservicestatus.HeaderText = "ServiceStatus"
        Me.colservicestatus.Name = "colservicestatus"
        Me.colservicestatus.ReadOnly = True
        Me.colservicestatus.Visible = False
        '
        'coladdress
        '
        Me.coladdress.HeaderText = "Address"
        Me.coladdress.Name = "coladdress"
        Me.coladdress.ReadOnly = True
        Me.coladdress.Width = 250
        '
        'colCustID
        '
        Me.colCustID.HeaderText = "CustID"
        Me.colCustID.Name = "colCustID"
        Me.colCustID.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(539, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 19)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "MeSlno :"
        '
        'txtmodelm
        '
        Me.txtmodelm.Location = New System.Drawing.Point(360, 20)
        Me.txtmodelm.Name = "txtmodelm"
        Me.txtmodelm.Size = New System.Drawing.Size(173, 26)
        Me.txtmodelm.TabIndex = 54
        '
        'txtslnom
        '
        Me.txtslnom.Location = New System.Drawing.Point(609, 20)
        Me.txtslnom.Name = "txtslnom"
        Me.txtslnom.Size = New System.Drawing.Size(173, 26)
        Me.txtslnom.TabIndex = 52
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(303, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 19)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Model :"
        '
        'lblcomplaint
        '
        Me.lblcomplaint.AutoSize = True
        Me.lblcomplaint.BackColor = System.Drawing.Color.Transparent
        Me.lblcomplaint.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcomplaint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcomplaint.Location = New System.Drawing.Point(18, 441)
        Me.lblcomplaint.Name = "lblcomplaint"
        Me.lblcomplaint.Size = New System.Drawing.Size(87, 19)
        Me.lblcomplaint.TabIndex = 66
        Me.lblcomplaint.Text = "Complaint :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(59, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 19)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Brand :"
        '
        'txtcompanym
        '
        Me.txtcompanym.Location = New System.Drawing.Point(124, 19)
        Me.txtcompanym.Name = "txtcompanym"
        Me.txtcompanym.Size = New System.Drawing.Size(155, 26)
        Me.txtcompanym.TabIndex = 56
        '
        'dtpdate
        '
        Me.dtpdate.Location = New System.Drawing.Point(128, 34)
        Me.dtpdate.Name = "dtpdate"
        Me.dtpdate.Size = New System.Drawing.Size(120, 26)
        Me.dtpdate.TabIndex = 63
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(134, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 17)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Entry Date :"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(570, 42)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(180, 26)
        Me.txtplace.TabIndex = 62
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(566, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 19)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Place "
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtaddress)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtcnamem)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtplace)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 349)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(904, 74)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(773, -48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 19)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "Cust ID :"
        Me.Label26.Visible = False
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(202, 42)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(362, 26)
        Me.txtaddress.TabIndex = 66
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(198, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 19)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Address "
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(756, 42)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(132, 26)
        Me.txtphone.TabIndex = 64
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(752, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 19)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Phone "
        '
        'txtcnamem
        '
        Me.txtcnamem.Location = New System.Drawing.Point(7, 42)
        Me.txtcnamem.Name = "txtcnamem"
        Me.txtcnamem.Size = New System.Drawing.Size(189, 26)
        Me.txtcnamem.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 19)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Customer name "
        '
        'txtSCustID
        '
        Me.txtSCustID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSCustID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSCustID.Location = New System.Drawing.Point(264, 34)
        Me.txtSCustID.Name = "txtSCustID"
        Me.txtSCustID.Size = New System.Drawing.Size(121, 26)
        Me.txtSCustID.TabIndex = 90
        Me.txtSCustID.Visible = False
        '
        'txtservicestatus
        '
        Me.txtservicestatus.Location = New System.Drawing.Point(683, 554)
        Me.txtservicestatus.Name = "txtservicestatus"
        Me.txtservicestatus.Size = New System.Drawing.Size(50, 26)
        Me.txtservicestatus.TabIndex = 80
        '
        'txtwithspare
        '
        Me.txtwithspare.Location = New System.Drawing.Point(627, 554)
        Me.txtwithspare.Name = "txtwithspare"
        Me.txtwithspare.Size = New System.Drawing.Size(50, 26)
        Me.txtwithspare.TabIndex = 79
        '
        'txtamcdate
        '
        Me.txtamcdate.Location = New System.Drawing.Point(566, 554)
        Me.txtamcdate.Name = "txtamcdate"
        Me.txtamcdate.Size = New System.Drawing.Size(55, 26)
        Me.txtamcdate.TabIndex = 57
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtcompanym)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtmodelm)
        Me.GroupBox2.Controls.Add(Me.txtslnom)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(60, 208)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(789, 58)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Machine Details"
        Me.GroupBox2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 19)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "CmpNo:"
        '
        'lblcno
        '
        Me.lblcno.AutoSize = True
        Me.lblcno.BackColor = System.Drawing.Color.Transparent
        Me.lblcno.Location = New System.Drawing.Point(230, 51)
        Me.lblcno.Name = "lblcno"
        Me.lblcno.Size = New System.Drawing.Size(39, 19)
        Me.lblcno.TabIndex = 74
        Me.lblcno.Text = "CNO"
        Me.lblcno.Visible = False
        '
        'Btnregister
        '
        Me.Btnregister.BackgroundImage = CType(resources.GetObject("Btnregister.BackgroundImage"), System.Drawing.Image)
        Me.Btnregister.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btnregister.Location = New System.Drawing.Point(665, 437)
        Me.Btnregister.Name = "Btnregister"
        Me.Btnregister.Size = New System.Drawing.Size(84, 29)
        Me.Btnregister.TabIndex = 75
        Me.Btnregister.Text = "Register"
        Me.Btnregister.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.rbold)
        Me.GroupBox3.Controls.Add(Me.Rbnew)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(194, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 47)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Customer Status"
        '
        'rbold
        '
        Me.rbold.AutoSize = True
        Me.rbold.Checked = True
        Me.rbold.ForeColor = System.Drawing.Color.Olive
        Me.rbold.Location = New System.Drawing.Point(75, 21)
        Me.rbold.Name = "rbold"
        Me.rbold.Size = New System.Drawing.Size(50, 23)
        Me.rbold.TabIndex = 1
        Me.rbold.TabStop = True
        Me.rbold.Text = "Old"
        Me.rbold.UseVisualStyleBackColor = True
        '
        'Rbnew
        '
        Me.Rbnew.AutoSize = True
        Me.Rbnew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Rbnew.Location = New System.Drawing.Point(9, 21)
        Me.Rbnew.Name = "Rbnew"
        Me.Rbnew.Size = New System.Drawing.Size(58, 23)
        Me.Rbnew.TabIndex = 0
        Me.Rbnew.Text = "New"
        Me.Rbnew.UseVisualStyleBackColor = True
        '
        'lblall
        '
        Me.lblall.AutoSize = True
        Me.lblall.Enabled = False
        Me.lblall.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblall.Location = New System.Drawing.Point(354, 24)
        Me.lblall.Name = "lblall"
        Me.lblall.Size = New System.Drawing.Size(27, 19)
        Me.lblall.TabIndex = 65
        Me.lblall.Text = ">>"
        '
        'gpall
        '
        Me.gpall.BackColor = System.Drawing.Color.Transparent
        Me.gpall.Controls.Add(Me.Label2)
        Me.gpall.Controls.Add(Me.txtcnameall)
        Me.gpall.Enabled = False
        Me.gpall.Location = New System.Drawing.Point(393, 0)
        Me.gpall.Name = "gpall"
        Me.gpall.Size = New System.Drawing.Size(179, 63)
        Me.gpall.TabIndex = 60
        Me.gpall.TabStop = False
        Me.gpall.Text = "Search All Customers"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(2, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 19)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "By Name"
        '
        'txtcnameall
        '
        Me.txtcnameall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcnameall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcnameall.Enabled = False
        Me.txtcnameall.Location = New System.Drawing.Point(6, 33)
        Me.txtcnameall.Name = "txtcnameall"
        Me.txtcnameall.Size = New System.Drawing.Size(150, 26)
        Me.txtcnameall.TabIndex = 0
        '
        'txtcname
        '
        Me.txtcname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcname.Enabled = False
        Me.txtcname.Location = New System.Drawing.Point(6, 31)
        Me.txtcname.Name = "txtcname"
        Me.txtcname.Size = New System.Drawing.Size(150, 26)
        Me.txtcname.TabIndex = 0
        '
        'txtcomplaint
        '
        Me.txtcomplaint.Location = New System.Drawing.Point(107, 438)
        Me.txtcomplaint.Name = "txtcomplaint"
        Me.txtcomplaint.Size = New System.Drawing.Size(543, 26)
        Me.txtcomplaint.TabIndex = 57
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(7, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 24)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Complaint Register"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.01043854!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Customer code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 112
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 0.0504949!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 111
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 0.2477725!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Place"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 112
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.FillWeight = 1.219365!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 111
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 6.004457!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 112
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 29.57104!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 111
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 145.6365!
        Me.DataGridViewTextBoxColumn7.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 86
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 717.259!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 87
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Amc Status"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DueDate"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'lblAmc
        '
        Me.lblAmc.AutoSize = True
        Me.lblAmc.Enabled = False
        Me.lblAmc.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmc.Location = New System.Drawing.Point(578, 24)
        Me.lblAmc.Name = "lblAmc"
        Me.lblAmc.Size = New System.Drawing.Size(27, 19)
        Me.lblAmc.TabIndex = 70
        Me.lblAmc.Text = ">>"
        '
        'gpamc
        '
        Me.gpamc.BackColor = System.Drawing.Color.Transparent
        Me.gpamc.Controls.Add(Me.Label3)
        Me.gpamc.Controls.Add(Me.txtcname)
        Me.gpamc.Enabled = False
        Me.gpamc.Location = New System.Drawing.Point(608, 0)
        Me.gpamc.Name = "gpamc"
        Me.gpamc.Size = New System.Drawing.Size(183, 61)
        Me.gpamc.TabIndex = 68
        Me.gpamc.TabStop = False
        Me.gpamc.Text = "Search Amc Customers"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(2, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 19)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "By Name"
        '
        'txtComplaintRegno
        '
        Me.txtComplaintRegno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtComplaintRegno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtComplaintRegno.Location = New System.Drawing.Point(5, 34)
        Me.txtComplaintRegno.Name = "txtComplaintRegno"
        Me.txtComplaintRegno.ReadOnly = True
        Me.txtComplaintRegno.Size = New System.Drawing.Size(117, 26)
        Me.txtComplaintRegno.TabIndex = 83
        '
        'BtnPrint
        '
        Me.BtnPrint.BackgroundImage = CType(resources.GetObject("BtnPrint.BackgroundImage"), System.Drawing.Image)
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnPrint.Location = New System.Drawing.Point(748, 437)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(84, 29)
        Me.BtnPrint.TabIndex = 84
        Me.BtnPrint.Text = "&Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearch.Location = New System.Drawing.Point(764, 26)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(136, 26)
        Me.txtSearch.TabIndex = 85
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Green
        Me.Label23.Location = New System.Drawing.Point(759, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 19)
        Me.Label23.TabIndex = 86
        Me.Label23.Text = "Search By CmpNo:"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackgroundImage = CType(resources.GetObject("BtnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.BtnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRefresh.Location = New System.Drawing.Point(831, 437)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(84, 29)
        Me.BtnRefresh.TabIndex = 87
        Me.BtnRefresh.Text = "&Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnonline)
        Me.GroupBox4.Controls.Add(Me.cmbonline)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.txtSCustID)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.dtpdate)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtSearch)
        Me.GroupBox4.Controls.Add(Me.lblcno)
        Me.GroupBox4.Controls.Add(Me.txtComplaintRegno)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 272)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(909, 79)
        Me.GroupBox4.TabIndex = 88
        Me.GroupBox4.TabStop = False
        '
        'btnonline
        '
        Me.btnonline.BackgroundImage = CType(resources.GetObject("btnonline.BackgroundImage"), System.Drawing.Image)
        Me.btnonline.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnonline.Location = New System.Drawing.Point(608, 36)
        Me.btnonline.Name = "btnonline"
        Me.btnonline.Size = New System.Drawing.Size(140, 29)
        Me.btnonline.TabIndex = 89
        Me.btnonline.Text = "Get from Online"
        Me.btnonline.UseVisualStyleBackColor = True
        '
        'cmbonline
        '
        Me.cmbonline.FormattingEnabled = True
        Me.cmbonline.Location = New System.Drawing.Point(452, 38)
        Me.cmbonline.Name = "cmbonline"
        Me.cmbonline.Size = New System.Drawing.Size(151, 27)
        Me.cmbonline.TabIndex = 93
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(448, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 19)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "Select from Online"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(266, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 17)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "CustId"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(729, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 14)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "* Search By CmpNo to Reprint"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelEx1.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.PanelEx1.Controls.Add(Me.dgv)
        Me.PanelEx1.Controls.Add(Me.BtnRefresh)
        Me.PanelEx1.Controls.Add(Me.GroupBox3)
        Me.PanelEx1.Controls.Add(Me.lblall)
        Me.PanelEx1.Controls.Add(Me.GroupBox4)
        Me.PanelEx1.Controls.Add(Me.lblAmc)
        Me.PanelEx1.Controls.Add(Me.BtnPrint)
        Me.PanelEx1.Controls.Add(Me.lblcomplaint)
        Me.PanelEx1.Controls.Add(Me.gpamc)
        Me.PanelEx1.Controls.Add(Me.GroupBox1)
        Me.PanelEx1.Controls.Add(Me.gpall)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.Label14)
        Me.PanelEx1.Controls.Add(Me.txtamcdate)
        Me.PanelEx1.Controls.Add(Me.txtcomplaint)
        Me.PanelEx1.Controls.Add(Me.Btnregister)
        Me.PanelEx1.Controls.Add(Me.txtservicestatus)
        Me.PanelEx1.Controls.Add(Me.txtwithspare)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(927, 489)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 89
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = True
        Me.ProgressBackgroundForOnline1.customerrecords = False
        Me.ProgressBackgroundForOnline1.EnggStock = False
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(13, 465)
        Me.ProgressBackgroundForOnline1.MachineHistory = False
        Me.ProgressBackgroundForOnline1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ProgressBackgroundForOnline1.Name = "ProgressBackgroundForOnline1"
        Me.ProgressBackgroundForOnline1.ServiceDetails = True
        Me.ProgressBackgroundForOnline1.ServiceEngineer = False
        Me.ProgressBackgroundForOnline1.ServiceMaster = True
        Me.ProgressBackgroundForOnline1.ServiceSpares = True
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(907, 21)
        Me.ProgressBackgroundForOnline1.StampingDetails = False
        Me.ProgressBackgroundForOnline1.TabIndex = 89
        '
        'complaintregister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(927, 489)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "complaintregister"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gpall.ResumeLayout(False)
        Me.gpall.PerformLayout()
        Me.gpamc.ResumeLayout(False)
        Me.gpamc.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmodelm As System.Windows.Forms.TextBox
    Friend WithEvents txtslnom As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblcomplaint As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcompanym As System.Windows.Forms.TextBox
    Friend WithEvents dtpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblcno As System.Windows.Forms.Label
    Friend WithEvents Btnregister As System.Windows.Forms.Button
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcnamem As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbold As System.Windows.Forms.RadioButton
    Friend WithEvents Rbnew As System.Windows.Forms.RadioButton
    Friend WithEvents gpall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcname As System.Windows.Forms.TextBox
    Friend WithEvents txtcomplaint As System.Windows.Forms.TextBox
    Friend WithEvents lblall As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtamcdate As System.Windows.Forms.TextBox
    Friend WithEvents txtwithspare As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtservicestatus As System.Windows.Forms.TextBox
    Friend WithEvents lblAmc As System.Windows.Forms.Label
    Friend WithEvents gpamc As System.Windows.Forms.GroupBox
    Friend WithEvents txtcnameall As System.Windows.Forms.TextBox
    Friend WithEvents txtComplaintRegno As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtSCustID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents bntselect1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colcustc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colph As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colduedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colservicestatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coladdress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCustID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbonline As System.Windows.Forms.ComboBox
    Friend WithEvents btnonline As System.Windows.Forms.Button
    Friend WithEvents ProgressBackgroundForOnline1 As evleto.ProgressBackgroundForOnline
End Class
