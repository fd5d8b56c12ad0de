' Declares a Windows Forms form's controls, its helper objects and its constructor and cleanup, as
' one part of a partial class. The controls include text boxes for amounts, taxes and dates, a
' data grid and a set of buttons. The fields share one set of helper instances with the rest of
' the class, and they include a SQL connection and a transaction slot. The constructor builds the
' controls, and Dispose releases the designer's component container before the base form cleans
' up.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.ComponentModel
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handler methods elsewhere in the class can bind to
    ''' its events with a Handles clause. Friend access lets other code in the same assembly reach
    ''' the control directly. Each field stays Nothing until InitializeComponent assigns it, so no
    ''' control can be used before the constructor has run.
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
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
    Friend WithEvents txtsgst As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtgst As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txttsgst As System.Windows.Forms.TextBox
    Friend WithEvents txttcgst As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtst_code As System.Windows.Forms.TextBox
    Friend WithEvents cmbadv As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtsgstp As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents chkSecond As CheckBox

    ''' <summary>
    ''' These helper objects are created by field initializers. VB runs the initializers in
    ''' declaration order after the base Form constructor and before InitializeComponent in the
    ''' constructor body, so every one of them exists before any control does.
    ''' </summary>
    Dim mac As New machinepurchaseentryclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim con As New connectionclass
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim fc As New Finantialclass
    Dim flag As Integer = 0

    ''' <summary>
    ''' Unlike its neighbours, this field has no New, so it holds Nothing until some code assigns an
    ''' instance. Using it before that raises a NullReferenceException.
    ''' </summary>
    Dim bk As bankcreationclass

    Dim op As New operations
    ''' <summary>
    ''' This line reads con.dupconstr, so it must stay below the declaration of con. Initializers
    ''' run top to bottom, and moving this line above con would dereference Nothing while the form
    ''' is being constructed. The connection is only built here and is not opened.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    ''' <summary>
    ''' This field is Nothing until a transaction is begun on a connection and stored here, so code
    ''' that commits or rolls back through it must check that one was started.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    Dim macclass As New MacAddress
    Dim macid As String
    Dim uid As String
    Dim companyname1 As String
    Dim i As Integer
    Dim User As New clsUserRights

    ''' <summary>
    ''' InitializeComponent builds and lays out the controls declared above. Any form setup added
    ''' here must come after that call, or it would touch controls that are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A disposing value of True means Dispose was called explicitly, so managed objects can be
        ' released. A value of False means a finalizer is running and they must be left alone. The
        ' Nothing check covers a form that never created a component container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, whatever the value of disposing, so the form's own
        ' window handle and child controls are still released.
        MyBase.Dispose(disposing)
    End Sub
End Class
