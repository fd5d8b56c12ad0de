' Declares the controls and per-instance helper state of a Windows Forms purchase-entry screen.
' The screen has header fields for invoice, distributor and date, a grid of items with price and
' CGST/SGST columns, running totals, and payment fields for paid, balance, bank and cheque. Field
' initializers run in declaration order when the form is constructed, before the constructor body.
' The helper objects and the SQL connection therefore exist before InitializeComponent creates and
' lays out the controls. Dispose releases the designer's component container before handing off to
' the base form.
Imports System.Data.SqlClient
Imports Microsoft.office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so that handler methods using Handles clauses can
    ''' attach to it; renaming one means renaming it in those Handles clauses too.
    ''' </summary>
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents txtTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The item grid; the column fields declared below belong to it, and its rows carry the
    ''' per-item values that the total and tax text boxes summarise.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These text boxes hold the invoice-level figures of grand total, net tax, discount and tax,
    ''' kept apart from the per-row values in the grid.
    ''' </summary>
    Friend WithEvents txtGtotal As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTax As System.Windows.Forms.TextBox
    Friend WithEvents txtdiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txttax As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSalesman As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDistributer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Payment section: paid amount, balance, cheque amount and date, and bank sit together in
    ''' GroupBox3 with the old balance.
    ''' </summary>
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpchdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtchamt As System.Windows.Forms.TextBox
    Friend WithEvents txtoldbalance As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtbank As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbomodel As System.Windows.Forms.ComboBox
    Friend WithEvents txtcgst As System.Windows.Forms.TextBox
    Friend WithEvents txtsgst As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSLNo As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkIsNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents cmbadv As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtcgstp As System.Windows.Forms.TextBox
    Friend WithEvents txtsgstp As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txttcgst As System.Windows.Forms.TextBox
    Friend WithEvents txttsgst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An ExpandablePanel from the DevComponents DotNetBar library rather than a standard WinForms
    ''' control, so its designer settings depend on that library being referenced.
    ''' </summary>
    Friend WithEvents ExpCtrl As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtESlno As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSSlno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its name this is a DataGridViewButtonColumn of the grid, not a Button, so a click on
    ''' it arrives through the grid's cell events rather than a Click event.
    ''' </summary>
    Friend WithEvents btnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colItemSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colManufacturar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchoice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Percentage and amount columns for CGST and SGST; the p-suffixed and plain names are separate
    ''' columns, so each row can carry both the rate and the computed figure.
    ''' </summary>
    Friend WithEvents colCGSTp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgstamtp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGSTp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgstamtp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtcess As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents chkqty As System.Windows.Forms.CheckBox
    Friend WithEvents chkSecond As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Helper objects are created once per form instance as soon as the form is constructed, so
    ''' each open copy of the form has its own set.
    ''' </summary>
    Dim mac As New machinepurchaseentryclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim con As New connectionclass
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Starts at 0 on every new form instance.
    ''' </summary>
    Dim flag As Integer = 0
    ''' <summary>
    ''' Declared without New, so bk is Nothing until something assigns it; using it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim bk As bankcreationclass
    Dim op As New operations

    ''' <summary>
    ''' Built from con.dupconstr during field initialization, which works only because con is
    ''' declared, and so initialized, earlier; moving this line above con would hit a Nothing
    ''' reference. Constructing a SqlConnection does not open it.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Holds no transaction until one is assigned to it.
    ''' </summary>
    Dim trans As SqlTransaction
    Dim macclass As New MacAddress
    Dim macid As String
    Dim uid As String
    Dim companyname1 As String
    Dim state As String
    Dim i As Integer
    ''' <summary>
    ''' Created through clsUserRights' parameterless constructor when the form is constructed.
    ''' </summary>
    Dim User As New clsUserRights()

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control field is created before
    ''' any code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so the container is disposed only on an explicit Dispose call
        ' and only if it was ever created; when the finalizer calls with disposing False, managed
        ' components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, whether or not components existed.
        MyBase.Dispose(disposing)
    End Sub
End Class
