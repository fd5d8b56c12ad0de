<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModifyDatabase3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModifyDatabase3))
        Me.txtdbpath = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtcompany = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.bntsubmit = New System.Windows.Forms.Button
        Me.lblMacid = New System.Windows.Forms.Label
        Me.cboDistributer = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboExicutive = New System.Windows.Forms.ComboBox
        Me.lblSaleExicutive = New System.Windows.Forms.Label
        Me.lbl = New System.Windows.Forms.Label
        Me.txtUid = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtdbpath
        '
        Me.txtdbpath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtdbpath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtdbpath.Location = New System.Drawing.Point(120, 77)
        Me.txtdbpath.Name = "txtdbpath"
        Me.txtdbpath.Size = New System.Drawing.Size(292, 26)
        Me.txtdbpath.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(14, 81)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 18)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "DataBase Path :"
        '
        'txtcompany
        '
        Me.txtcompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcompany.Location = New System.Drawing.Point(93, 45)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(319, 26)
        Me.txtcompany.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(24, 48)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 18)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Company :"
        '
        'bntsubmit
        '
        Me.bntsubmit.BackgroundImage = CType(resources.GetObject("bntsubmit.BackgroundImage"), System.Drawing.Image)
        Me.bntsubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntsubmit.Location = New System.Drawing.Point(336, 210)
        Me.bntsubmit.Name = "bntsubmit"
        Me.bntsubmit.Size = New System.Drawing.Size(76, 27)
        Me.bntsubmit.TabIndex = 22
        Me.bntsubmit.Text = "Insert"
        Me.bntsubmit.UseVisualStyleBackColor = True
        '
        'lblMacid
        '
        Me.lblMacid.AutoSize = True
        Me.lblMacid.Location = New System.Drawing.Point(81, 14)
        Me.lblMacid.Name = "lblMacid"
        Me.lblMacid.Size = New System.Drawing.Size(14, 18)
        Me.lblMacid.TabIndex = 25
        Me.lblMacid.Text = "*"
        '
        'cboDistributer
        '
        Me.cboDistributer.Enabled = False
        Me.cboDistributer.FormattingEnabled = True
        Me.cboDistributer.Items.AddRange(New Object() {"-CineView-"})
        Me.cboDistributer.Location = New System.Drawing.Point(120, 173)
        Me.cboDistributer.Name = "cboDistributer"
        Me.cboDistributer.Size = New System.Drawing.Size(292, 26)
        Me.cboDistributer.TabIndex = 152
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(15, 168)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(108, 18)
        Me.lblType.TabIndex = 155
        Me.lblType.Text = "Distributer type"
        '
        'cboExicutive
        '
        Me.cboExicutive.Enabled = False
        Me.cboExicutive.FormattingEnabled = True
        Me.cboExicutive.Items.AddRange(New Object() {"-Cine View-"})
        Me.cboExicutive.Location = New System.Drawing.Point(120, 142)
        Me.cboExicutive.Name = "cboExicutive"
        Me.cboExicutive.Size = New System.Drawing.Size(292, 26)
        Me.cboExicutive.TabIndex = 153
        '
        'lblSaleExicutive
        '
        Me.lblSaleExicutive.AutoSize = True
        Me.lblSaleExicutive.Location = New System.Drawing.Point(15, 142)
        Me.lblSaleExicutive.Name = "lblSaleExicutive"
        Me.lblSaleExicutive.Size = New System.Drawing.Size(108, 18)
        Me.lblSaleExicutive.TabIndex = 154
        Me.lblSaleExicutive.Text = "Sales Executive:"
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(81, 207)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(33, 18)
        Me.lbl.TabIndex = 156
        Me.lbl.Text = "UID"
        '
        'txtUid
        '
        Me.txtUid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtUid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtUid.Enabled = False
        Me.txtUid.Location = New System.Drawing.Point(120, 205)
        Me.txtUid.Name = "txtUid"
        Me.txtUid.Size = New System.Drawing.Size(155, 26)
        Me.txtUid.TabIndex = 157
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(130, 109)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(145, 23)
        Me.btnSearch.TabIndex = 158
        Me.btnSearch.Text = "SEARCH EXISTANCE"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'ModifyDatabase3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 262)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtUid)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.cboDistributer)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboExicutive)
        Me.Controls.Add(Me.lblSaleExicutive)
        Me.Controls.Add(Me.lblMacid)
        Me.Controls.Add(Me.txtdbpath)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bntsubmit)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ModifyDatabase3"
        Me.Text = "ModifyDatabase3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtdbpath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bntsubmit As System.Windows.Forms.Button
    Friend WithEvents lblMacid As System.Windows.Forms.Label
    Friend WithEvents cboDistributer As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboExicutive As System.Windows.Forms.ComboBox
    Friend WithEvents lblSaleExicutive As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtUid As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
End Class
