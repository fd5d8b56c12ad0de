' Declares a Windows Forms window and everything it holds: a grid with two button columns and many
' text columns, date pickers, text and combo boxes, radio buttons, group boxes and panels, plus
' helper objects and a SQL connection created with each instance. Instance fields are initialized
' in declaration order before the constructor body runs, so the connection built from the
' connection helper depends on that helper being declared above it. The constructor calls
' InitializeComponent, kept in the other partial part of this class, which builds and lays out the
' controls these fields refer to. Dispose releases the component container and then the base form.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing unless the designer code placed something in a container, so
        ' the Nothing check keeps Dispose from failing on such a form; cleanup only runs when
        ' disposing is True, not on finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form call must always run, whether or not components existed, because it
        ' releases the window handle and the child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods in the other partial part use Handles clauses on these
    ''' fields; assigning a new control to a field detaches handlers from the old one and attaches
    ''' them to the new one.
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
    ''' The name suggests a combo box, but this is a plain TextBox, so code treating it as a list
    ''' will not compile.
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
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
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
    ''' Declared as a ComboBox despite the txt prefix; the same holds for txtbranch and txtbank
    ''' below, so their values come from Text or SelectedItem rather than a text box.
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
    Friend WithEvents txtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicks on these button columns do not raise Button events; they arrive through the grid's
    ''' cell click events, and handlers must compare the column index to tell select from modify.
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
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Btnprnt As System.Windows.Forms.Button

    ''' <summary>
    ''' Each of these helper objects is created anew whenever the form is constructed, before
    ''' InitializeComponent runs, so none of them can read control values during construction.
    ''' </summary>
    Dim pa As salesaccountsclass = New salesaccountsclass()
    Dim oe As otherexpensesclass = New otherexpensesclass()
    Dim bank As bankdetailsclass = New bankdetailsclass()
    Dim mac As machinesalesentryclass = New machinesalesentryclass()
    Dim sun As sundryclass = New sundryclass()
    Dim con As connectionclass = New connectionclass()
    ''' <summary>
    ''' Without initializers, i and bal start at 0 and disid starts as Nothing until code in the
    ''' other partial part assigns them.
    ''' </summary>
    Dim i As Integer
    Dim disid As String
    Dim bal As Double
    Dim cash As cashclass = New cashclass()
    Dim com As companyregisteration = New companyregisteration()
    Dim fc As Finantialclass = New Finantialclass()
    Dim op As operations = New operations()
    ''' <summary>
    ''' The connection is created here but not opened; it relies on con being initialized on an
    ''' earlier line, so moving this declaration above con would call dupconstr on Nothing and fail
    ''' at construction.
    ''' </summary>
    Dim con1 As SqlConnection = New SqlConnection(con.dupconstr())
    ''' <summary>
    ''' trans stays Nothing until a transaction is started, which requires con1 to be open first;
    ''' commands that use it must be given both con1 and trans.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' A public field that callers can set before showing the form; it starts as Nothing, so code
    ''' reading it must handle the unset case.
    ''' </summary>
    Public Trn_Type As String
    ''' <summary>
    ''' A Boolean field that starts as False until assigned.
    ''' </summary>
    Dim CheckIsCreditor As Boolean
    Dim User As clsUserRights = New clsUserRights()

    ''' <summary>
    ''' By the time InitializeComponent runs, every field initializer above has already executed,
    ''' and the controls exist only after it returns, so any setup that touches controls must come
    ''' after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
