' Partial half of a Windows Forms window for sales accounts. It holds the designer-managed control
' fields, the disposal override and the constructor, plus the form's working fields. When the form
' is built, the field initializers run first and create one helper object of each kind and an
' unopened SQL connection. The constructor then calls InitializeComponent, and Dispose later
' releases the component container and then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class salesaccounts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization, so
        ' managed components are released only then. The null check covers the case where no
        ' container was ever assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whatever the flag is, so the base Form still releases its window handle and the
        ' controls in its Controls collection.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field stays Nothing until assigned. Any Handles clause bound to it is
    ''' attached at that moment and moved if the field is reassigned, so replacing a control object
    ''' keeps its handlers.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txtGtotal As System.Windows.Forms.TextBox
    Friend WithEvents Superstockist As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix, cbosuper is a TextBox and has no item list.
    ''' </summary>
    Friend WithEvents cbosuper As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtpaidamt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttotalamt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPNo As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpPaydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents txtmodpamt As System.Windows.Forms.TextBox
    Friend WithEvents lblid As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The only control field whose type is not from System.Windows.Forms; it comes from the
    ''' DevComponents DotNetBar library.
    ''' </summary>
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    ''' <summary>
    ''' rb1 to rb6 are separate RadioButton fields. Only buttons that share a parent container
    ''' exclude each other automatically.
    ''' </summary>
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtcashbal As System.Windows.Forms.TextBox
    Friend WithEvents txtcamt As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtaccno, txtbranch and txtbank are ComboBox controls despite their prefix, so their values
    ''' come through Text or the selected item.
    ''' </summary>
    Friend WithEvents txtaccno As System.Windows.Forms.ComboBox
    Friend WithEvents dtpcdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtbranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtbank As System.Windows.Forms.ComboBox
    Friend WithEvents txtoeid As System.Windows.Forms.TextBox
    Friend WithEvents txtmodchno As System.Windows.Forms.TextBox
    Friend WithEvents txtmodchamt As System.Windows.Forms.TextBox
    Friend WithEvents txtmodacno As System.Windows.Forms.TextBox
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtcbal As System.Windows.Forms.TextBox
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' colselect and colmodify are button columns. Their clicks reach code through the grid's cell
    ''' events, not through a Button.Click event.
    ''' </summary>
    Friend WithEvents colselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colmodify As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colpno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpaydate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbillamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheckstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNaration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtRctAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblRctAmt As System.Windows.Forms.Label
    Friend WithEvents lblTyp As System.Windows.Forms.Label

    ''' <summary>
    ''' Each form instance gets its own helper objects, created before the constructor body runs.
    ''' Two open copies of this form therefore share none of this state.
    ''' </summary>
    Dim pa As New salesaccountsclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim mac As New machinesalesentryclass
    Dim sun As New sundryclass
    Dim con As New connectionclass
    ''' <summary>
    ''' i, disid and bal are form-wide working values that start as 0, Nothing and 0.0. Any method
    ''' reading them sees what the last writer left.
    ''' </summary>
    Dim i As Integer
    Dim disid As String
    Dim bal As Double
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim op As New operations
    ''' <summary>
    ''' VB runs field initializers in declaration order, so con is already built when dupconstr is
    ''' called here. Moving this line above con's declaration would raise a NullReferenceException
    ''' during construction. Constructing a SqlConnection does not open it.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr())
    ''' <summary>
    ''' Starts as Nothing, so code must assign it before calling Commit or Rollback on it.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    ''' <summary>
    ''' Public and unset by this class, so it stays Nothing unless the caller assigns it after
    ''' construction and before use.
    ''' </summary>
    Public Trn_Type As String
    ''' <summary>
    ''' Defaults to False until some method sets it.
    ''' </summary>
    Private CheckIsCreditor As Boolean
    Private User As New clsUserRights

    ''' <summary>
    ''' The base constructor and then the field initializers above run before this body.
    ''' InitializeComponent must stay here, or every control field remains Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
