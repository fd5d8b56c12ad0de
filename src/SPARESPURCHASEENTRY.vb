' Designer-generated half of a Windows Forms purchase-entry form. Its fields are the controls:
' text boxes for the invoice, totals, discount, tax and paid amounts; a combo box and quantity box
' for picking items; and the grid `dgv`, whose columns hold per-line quantity, amounts and tax
' split into CGST and SGST. It also creates helper-class instances, a second SQL connection and a
' transaction field for the rest of the partial class to use. The constructor builds the controls,
' and Dispose releases designer components before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These grid column fields exist only as designer references. The column set that holds each
    ''' line's values is declared further down.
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
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtpaidamount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents txtchamt As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txttotalamount As System.Windows.Forms.TextBox
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    ''' <summary>
    ''' Each purchased item is a row in this grid. Code that reads cells by column depends on the
    ''' column order the designer sets, so reordering columns in the designer can shift those reads.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents txtmodpamt As System.Windows.Forms.TextBox
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents txtsgstt As System.Windows.Forms.TextBox
    Friend WithEvents txtcgstt As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a button column inside the grid, not a standalone Button. A click on it arrives
    ''' through the grid's cell events, not through a Click handler on this field.
    ''' </summary>
    Friend WithEvents bntremove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colquantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colactualamount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaletax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltax As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Tax is held per row twice: as a rate column (`colCGST`, `colSGST`) and as a computed amount
    ''' column (`colcgstamt`, `colsgstamt`), next to the combined `coltax` and `coltaxamt` columns.
    ''' </summary>
    Friend WithEvents colCGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgstamt As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each helper object is created when the form instance is constructed, so each open form has
    ''' its own set and none is shared between forms.
    ''' </summary>
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sp As New sparespurchaseentryclass
    Dim sun As New sundryclass
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    ''' <summary>
    ''' Starts at 0 on every new form instance. Its meaning is set by whatever code in this partial
    ''' class assigns it.
    ''' </summary>
    Dim flag As Integer = 0
    ''' <summary>
    ''' Field initializers run in declaration order, so `con` must stay declared above this line. If
    ''' it were moved below, `con.dupconstr` would be read on a Nothing reference and construction
    ''' would throw a NullReferenceException. Creating the SqlConnection here does not open it.
    ''' </summary>
    Private con1 As New SqlClient.SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Holds Nothing until code begins a transaction on `con1`. Any use before that fails.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    Dim User As clsUserRights = New clsUserRights()
    Dim op As New operations
    ''' <summary>
    ''' Starts as Nothing, not an empty string, so comparisons must allow for an unassigned value.
    ''' </summary>
    Dim state As String

    ''' <summary>
    ''' All field initializers above have already run by the time InitializeComponent creates and
    ''' lays out the controls. No control field may be used before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' `components` stays Nothing when the designer added no container-owned components, so the
        ' check avoids a null call. The `disposing` test limits managed cleanup to explicit
        ' disposal, not finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form disposal always runs, whichever branch above was taken, so the window
        ' handle and child controls are released.
        MyBase.Dispose(disposing)
    End Sub
End Class
