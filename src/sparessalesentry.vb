' Declares a Windows Forms window: its text boxes, labels, buttons, date pickers, a combo box and
' a data grid of line-item columns for quantities, amounts and tax parts. It also holds helper
' objects, a SQL connection, a transaction slot and four data tables that the form's methods share
' for the life of each form instance. The constructor builds the controls through
' InitializeComponent, and Dispose frees the component container before the base form cleans
' itself up. The import lets SqlTransaction below be written without its namespace.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sparessalesentry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields stay Nothing until InitializeComponent assigns them, and any handler
    ''' bound with a Handles clause is attached at that assignment, so controls must not be touched
    ''' before the constructor's first line has run.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtoldbalance As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDistributer As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesman As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtpaidamount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpchdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txttotalamount As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNetTax As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtdiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txttax As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbItemname As System.Windows.Forms.ComboBox
    Friend WithEvents txtup As System.Windows.Forms.TextBox
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtcess As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A button column shows one clickable button in every grid row, unlike the plain text columns
    ''' declared after it.
    ''' </summary>
    Friend WithEvents bntremove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colquantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colactualamount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBatchcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLNETAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcess As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btndelete As System.Windows.Forms.Button

    ''' <summary>
    ''' Each helper below is created once per form instance as the form is constructed, so state
    ''' kept in one of them lasts as long as the form does.
    ''' </summary>
    Dim op As New operations
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sp As New sparessalesentryclass
    Dim sun As New sundryclass
    Dim con As New connectionclass
    Dim co As New companyregisteration
    Dim flag As Integer = 0
    ''' <summary>
    ''' co and com are two separate companyregisteration objects, so a value set on one is not seen
    ''' through the other.
    ''' </summary>
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim fc As New Finantialclass
    ''' <summary>
    ''' VB runs field initializers in the order they are written, so con above is built before this
    ''' line reads con.dupconstr. The connection is only created here, not opened.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    ''' <summary>
    ''' This starts as Nothing and holds no transaction until the form's code assigns one.
    ''' </summary>
    Dim trans As SqlTransaction
    Public rptpath As String
    ''' <summary>
    ''' All four tables start empty and are public, so code outside the form can read or fill them.
    ''' </summary>
    Public dt As New DataTable
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    Private User As New clsUserRights

    ''' <summary>
    ''' This string starts as Nothing, and flag above starts at 0, until the form's code sets them.
    ''' </summary>
    Private state As String

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls that every other member
    ''' relies on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing is True),
        ' not from the finalizer path, and only if the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs in both cases, after the component container has been
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
