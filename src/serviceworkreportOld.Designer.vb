<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class serviceworkreportOld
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(serviceworkreportOld))
        Me.dgviewdetails = New System.Windows.Forms.DataGridView
        Me.colSrNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coaddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cplphone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coplMeSlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.spares = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colsparecpst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colServiceType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVerificationFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReceiptno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIncentive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgviewMaster = New System.Windows.Forms.DataGridView
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn
        Me.sno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dtpFromdate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cboengineer = New System.Windows.Forms.ComboBox
        Me.bntSearch = New System.Windows.Forms.Button
        Me.dtpTodate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtServiceCharge = New System.Windows.Forms.TextBox
        Me.txtSparecost = New System.Windows.Forms.TextBox
        Me.txtVerificationFee = New System.Windows.Forms.TextBox
        Me.txtTotalcost = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblnc = New System.Windows.Forms.Label
        Me.txtINc = New System.Windows.Forms.TextBox
        CType(Me.dgviewdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgviewMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgviewdetails
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgviewdetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgviewdetails.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewdetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewdetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSrNo, Me.col, Me.coaddress, Me.cplphone, Me.colcompany, Me.colModel, Me.coplMeSlno, Me.spares, Me.colcot, Me.colsparecpst, Me.coltot, Me.colServiceType, Me.colVerificationFee, Me.colReceiptno, Me.colIncentive})
        Me.dgviewdetails.Location = New System.Drawing.Point(2, 85)
        Me.dgviewdetails.Name = "dgviewdetails"
        Me.dgviewdetails.ReadOnly = True
        Me.dgviewdetails.RowHeadersVisible = False
        Me.dgviewdetails.Size = New System.Drawing.Size(1026, 457)
        Me.dgviewdetails.TabIndex = 1
        '
        'colSrNo
        '
        Me.colSrNo.HeaderText = "No."
        Me.colSrNo.Name = "colSrNo"
        Me.colSrNo.ReadOnly = True
        '
        'col
        '
        Me.col.HeaderText = "Customer"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 125
        '
        'coaddress
        '
        Me.coaddress.HeaderText = "Address"
        Me.coaddress.Name = "coaddress"
        Me.coaddress.ReadOnly = True
        Me.coaddress.Width = 125
        '
        'cplphone
        '
        Me.cplphone.HeaderText = "Phone"
        Me.cplphone.Name = "cplphone"
        Me.cplphone.ReadOnly = True
        Me.cplphone.Width = 125
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Make"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.ReadOnly = True
        Me.colcompany.Width = 125
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Width = 125
        '
        'coplMeSlno
        '
        Me.coplMeSlno.HeaderText = "MeSlno"
        Me.coplMeSlno.Name = "coplMeSlno"
        Me.coplMeSlno.ReadOnly = True
        Me.coplMeSlno.Width = 125
        '
        'spares
        '
        Me.spares.HeaderText = "SparesReplaced"
        Me.spares.Name = "spares"
        Me.spares.ReadOnly = True
        '
        'colcot
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colcot.DefaultCellStyle = DataGridViewCellStyle4
        Me.colcot.HeaderText = "Spare Cost"
        Me.colcot.Name = "colcot"
        Me.colcot.ReadOnly = True
        '
        'colsparecpst
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colsparecpst.DefaultCellStyle = DataGridViewCellStyle9
        Me.colsparecpst.HeaderText = "Servicecharge"
        Me.colsparecpst.Name = "colsparecpst"
        Me.colsparecpst.ReadOnly = True
        '
        'coltot
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.coltot.DefaultCellStyle = DataGridViewCellStyle2
        Me.coltot.HeaderText = "Total Amount"
        Me.coltot.Name = "coltot"
        Me.coltot.ReadOnly = True
        '
        'colServiceType
        '
        Me.colServiceType.HeaderText = "Service Type"
        Me.colServiceType.Name = "colServiceType"
        Me.colServiceType.ReadOnly = True
        '
        'colVerificationFee
        '
        Me.colVerificationFee.HeaderText = "VerificationFee"
        Me.colVerificationFee.Name = "colVerificationFee"
        Me.colVerificationFee.ReadOnly = True
        '
        'colReceiptno
        '
        Me.colReceiptno.HeaderText = "Receiptno"
        Me.colReceiptno.Name = "colReceiptno"
        Me.colReceiptno.ReadOnly = True
        '
        'colIncentive
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colIncentive.DefaultCellStyle = DataGridViewCellStyle3
        Me.colIncentive.HeaderText = "Incentive"
        Me.colIncentive.Name = "colIncentive"
        Me.colIncentive.ReadOnly = True
        '
        'dgviewMaster
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.dgviewMaster.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgviewMaster.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgviewMaster.BackgroundColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.dgviewMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.sno, Me.sdate, Me.coltype, Me.colcode, Me.colname, Me.colphone})
        Me.dgviewMaster.Location = New System.Drawing.Point(2, 85)
        Me.dgviewMaster.Name = "dgviewMaster"
        Me.dgviewMaster.ReadOnly = True
        Me.dgviewMaster.Size = New System.Drawing.Size(832, 145)
        Me.dgviewMaster.TabIndex = 12
        Me.dgviewMaster.Visible = False
        '
        'btnselect
        '
        Me.btnselect.DataPropertyName = "btnselect"
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        Me.btnselect.Width = 60
        '
        'sno
        '
        Me.sno.HeaderText = "Service No"
        Me.sno.Name = "sno"
        Me.sno.ReadOnly = True
        Me.sno.ToolTipText = "Service No"
        '
        'sdate
        '
        DataGridViewCellStyle6.Format = "D"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.sdate.DefaultCellStyle = DataGridViewCellStyle6
        Me.sdate.HeaderText = "ServiceDate"
        Me.sdate.Name = "sdate"
        Me.sdate.ReadOnly = True
        Me.sdate.Width = 125
        '
        'coltype
        '
        Me.coltype.HeaderText = "Service Type"
        Me.coltype.Name = "coltype"
        Me.coltype.ReadOnly = True
        Me.coltype.Width = 150
        '
        'colcode
        '
        Me.colcode.HeaderText = "Engineer Code"
        Me.colcode.Name = "colcode"
        Me.colcode.ReadOnly = True
        '
        'colname
        '
        Me.colname.HeaderText = "Engineer"
        Me.colname.Name = "colname"
        Me.colname.ReadOnly = True
        Me.colname.Width = 200
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        '
        'dtpFromdate
        '
        Me.dtpFromdate.Location = New System.Drawing.Point(52, 22)
        Me.dtpFromdate.Name = "dtpFromdate"
        Me.dtpFromdate.Size = New System.Drawing.Size(132, 25)
        Me.dtpFromdate.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.dtpTodate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpFromdate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(711, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "              Search By Date "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnPrint)
        Me.GroupBox2.Controls.Add(Me.cboengineer)
        Me.GroupBox2.Controls.Add(Me.bntSearch)
        Me.GroupBox2.Location = New System.Drawing.Point(355, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 46)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search By Engineer"
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Location = New System.Drawing.Point(288, 17)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(64, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'cboengineer
        '
        Me.cboengineer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboengineer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboengineer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboengineer.FormattingEnabled = True
        Me.cboengineer.Location = New System.Drawing.Point(6, 17)
        Me.cboengineer.Name = "cboengineer"
        Me.cboengineer.Size = New System.Drawing.Size(204, 25)
        Me.cboengineer.TabIndex = 0
        '
        'bntSearch
        '
        Me.bntSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntSearch.Location = New System.Drawing.Point(216, 18)
        Me.bntSearch.Name = "bntSearch"
        Me.bntSearch.Size = New System.Drawing.Size(71, 23)
        Me.bntSearch.TabIndex = 1
        Me.bntSearch.Text = "Search"
        Me.bntSearch.UseVisualStyleBackColor = True
        '
        'dtpTodate
        '
        Me.dtpTodate.Location = New System.Drawing.Point(227, 22)
        Me.dtpTodate.Name = "dtpTodate"
        Me.dtpTodate.Size = New System.Drawing.Size(122, 25)
        Me.dtpTodate.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(199, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "To:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(-1, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(275, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Service Engineer Work Report"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Engineer code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Service No"
        Me.DataGridViewTextBoxColumn1.Width = 133
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn2.HeaderText = "Engineer"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 133
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Place"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 133
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 133
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 133
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Service Code"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 84
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Customer"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 84
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 99
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 84
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "MeSlno"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 84
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 84
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 99
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 84
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn14.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 84
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn15.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 76
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn16.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 76
        '
        'txtServiceCharge
        '
        Me.txtServiceCharge.Location = New System.Drawing.Point(549, 547)
        Me.txtServiceCharge.Name = "txtServiceCharge"
        Me.txtServiceCharge.Size = New System.Drawing.Size(100, 25)
        Me.txtServiceCharge.TabIndex = 13
        '
        'txtSparecost
        '
        Me.txtSparecost.Location = New System.Drawing.Point(93, 547)
        Me.txtSparecost.Name = "txtSparecost"
        Me.txtSparecost.Size = New System.Drawing.Size(100, 25)
        Me.txtSparecost.TabIndex = 14
        '
        'txtVerificationFee
        '
        Me.txtVerificationFee.Location = New System.Drawing.Point(326, 547)
        Me.txtVerificationFee.Name = "txtVerificationFee"
        Me.txtVerificationFee.Size = New System.Drawing.Size(100, 25)
        Me.txtVerificationFee.TabIndex = 15
        '
        'txtTotalcost
        '
        Me.txtTotalcost.Location = New System.Drawing.Point(738, 547)
        Me.txtTotalcost.Name = "txtTotalcost"
        Me.txtTotalcost.Size = New System.Drawing.Size(100, 25)
        Me.txtTotalcost.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 552)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Spare cost :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(199, 552)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 17)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Verification cost :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(434, 552)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Service Charge :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(655, 552)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Total Cost :"
        '
        'lblnc
        '
        Me.lblnc.AutoSize = True
        Me.lblnc.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnc.Location = New System.Drawing.Point(837, 548)
        Me.lblnc.Name = "lblnc"
        Me.lblnc.Size = New System.Drawing.Size(78, 17)
        Me.lblnc.TabIndex = 22
        Me.lblnc.Text = "Total Inc. :"
        '
        'txtINc
        '
        Me.txtINc.Location = New System.Drawing.Point(920, 543)
        Me.txtINc.Name = "txtINc"
        Me.txtINc.Size = New System.Drawing.Size(100, 25)
        Me.txtINc.TabIndex = 21
        '
        'serviceworkreportOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 574)
        Me.Controls.Add(Me.lblnc)
        Me.Controls.Add(Me.txtINc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTotalcost)
        Me.Controls.Add(Me.txtVerificationFee)
        Me.Controls.Add(Me.txtSparecost)
        Me.Controls.Add(Me.txtServiceCharge)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgviewdetails)
        Me.Controls.Add(Me.dgviewMaster)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "serviceworkreportOld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgviewdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgviewMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgviewdetails As System.Windows.Forms.DataGridView
    Friend WithEvents dgviewMaster As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpTodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboengineer As System.Windows.Forms.ComboBox
    Friend WithEvents bntSearch As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents sno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtServiceCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtSparecost As System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationFee As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalcost As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblnc As System.Windows.Forms.Label
    Friend WithEvents txtINc As System.Windows.Forms.TextBox
    Friend WithEvents colSrNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coaddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cplphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coplMeSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents spares As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsparecpst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colServiceType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVerificationFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReceiptno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIncentive As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
