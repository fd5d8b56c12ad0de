' Declares the controls and state fields of a Windows Forms form that the rest of the partial
' class works with. The fields include text boxes, labels and group boxes, an order-line grid
' `dgv` with its columns, and command buttons. A `SqlTransaction` field and several string and
' integer fields hold state that persists between event handlers. Every control field is declared
' `WithEvents`, so any method in the class can subscribe to a control's events with a `Handles`
' clause instead of calling `AddHandler`.
Imports System.Data.SqlClient
Imports System.Threading.Thread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Control fields are `Friend`, so any code in the same assembly can read or change them. That
    ''' includes code outside this form, which gets at them through a form instance.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txttotalprice As System.Windows.Forms.TextBox
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Two radio buttons placed in the same container are mutually exclusive, so checking one
    ''' clears the other. Because of this, code only needs to test one `Checked` value to know which
    ''' option is selected.
    ''' </summary>
    Friend WithEvents rbopt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbopt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtlmo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtpanchayath As System.Windows.Forms.TextBox
    Friend WithEvents txttin As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtcst As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txttax As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' These numbered column fields are plain objects. A column shows up only once it has been
    ''' added to some grid's `Columns` collection, and being declared here does not place it in any
    ''' grid.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents cboexecutive As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboSaleType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnReprint As System.Windows.Forms.Button
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtsaletype As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' `dtpPaydate.Value` returns a `DateTime` that includes a time of day. Code that stores or
    ''' compares only the date needs to read `.Date`.
    ''' </summary>
    Friend WithEvents dtpPaydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' `dgv` is the grid that holds the line items. The column fields declared below are the cells
    ''' that code reads and writes for each row.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txttcs As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As TextBox
    ''' <summary>
    ''' `btnRemove` is a button column, not a `Button`. Clicks on its cells raise the grid's
    ''' `CellContentClick` event, and the handler must check the column index to tell a remove click
    ''' apart from a click on another column.
    ''' </summary>
    Friend WithEvents btnRemove As DataGridViewButtonColumn
    Friend WithEvents colItemSlno As DataGridViewTextBoxColumn
    Friend WithEvents colManufacturar As DataGridViewTextBoxColumn
    Friend WithEvents col As DataGridViewTextBoxColumn
    Friend WithEvents colSlno As DataGridViewTextBoxColumn
    Friend WithEvents colCapacity As DataGridViewTextBoxColumn
    Friend WithEvents colGuaranty As DataGridViewTextBoxColumn
    Friend WithEvents colPrice As DataGridViewTextBoxColumn
    Friend WithEvents colTax As DataGridViewTextBoxColumn
    Friend WithEvents colTaxAmt As DataGridViewTextBoxColumn
    Friend WithEvents colNetAmt As DataGridViewTextBoxColumn
    Friend WithEvents colStampDate As DataGridViewTextBoxColumn
    Friend WithEvents colcert As DataGridViewTextBoxColumn
    Friend WithEvents colwarantystatus As DataGridViewTextBoxColumn
    Friend WithEvents colmin As DataGridViewTextBoxColumn
    Friend WithEvents colmax As DataGridViewTextBoxColumn
    Friend WithEvents Colsensi As DataGridViewTextBoxColumn
    Friend WithEvents colClass As DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As DataGridViewTextBoxColumn
    Friend WithEvents colLmo As DataGridViewTextBoxColumn
    Friend WithEvents colOffice As DataGridViewTextBoxColumn
    Friend WithEvents colCircle As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The paired tax-rate and tax-amount columns through `colcess` are separate cells per row.
    ''' Grid cell values are `Object`, so any arithmetic on them needs an explicit conversion, and
    ''' an empty new row yields `Nothing`.
    ''' </summary>
    Friend WithEvents colCGST As DataGridViewTextBoxColumn
    Friend WithEvents colSGST As DataGridViewTextBoxColumn
    Friend WithEvents colcgstamt As DataGridViewTextBoxColumn
    Friend WithEvents colsgstamt As DataGridViewTextBoxColumn
    Friend WithEvents colcess As DataGridViewTextBoxColumn
    Friend WithEvents chkclass As CheckBox
    ''' <summary>
    ''' ProgressBackgroundForOnline is not qualified with a namespace, so it must resolve from
    ''' evleto or a project import.
    ''' </summary>
    Friend WithEvents ProgressBackgroundForOnline1 As ProgressBackgroundForOnline
    ''' <summary>
    ''' `lblModel` uses the short type name `Label`, which resolves through the imported
    ''' `System.Windows.Forms` namespace like the other short-named fields.
    ''' </summary>
    Friend WithEvents lblModel As Label

    ''' <summary>
    ''' `trans` starts as `Nothing`. While a transaction is open on a `SqlConnection`, every
    ''' `SqlCommand` run on that connection must have its `Transaction` property set to this object,
    ''' or the command throws. The transaction must end with `Commit` or `Rollback` before the field
    ''' is reused.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' A class-level `Dim` is private to the class. Both `macid` and `uid` are typed `String` by
    ''' this single `As` clause and start as `Nothing`.
    ''' </summary>
    Dim macid, uid As String
    ''' <summary>
    ''' `companyname` starts as `Nothing` until code assigns it. Concatenating it is harmless, but
    ''' calling a `String` method on it before assignment throws.
    ''' </summary>
    Private companyname As String
    ''' <summary>
    ''' `flag` defaults to 0, so any test against 0 is true until code assigns another value.
    ''' </summary>
    Private flag As Integer

    ''for user rights
    ''' <summary>
    ''' state starts as Nothing. VB's = operator treats Nothing as equal to an empty string, but
    ''' calling a String method on it throws until a value is assigned.
    ''' </summary>
    Dim state As String
End Class
