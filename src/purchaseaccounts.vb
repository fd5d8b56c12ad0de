' Partial class for a Windows Forms purchase-accounts screen that holds its controls and the state
' its methods share. Bank, account number and branch combo boxes, amount and cheque text boxes,
' and a grid with select and modify button columns make up the UI. One instance of each helper
' class and one SQL connection with a transaction slot live as fields for the life of the form.
' The constructor builds the controls, and Dispose releases the component container before the
' base form.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class purchaseaccounts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose and only if the container
        ' was ever created; the finalizer path skips them.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and Friend lets other code in the
    ''' same assembly reach them.
    ''' </summary>
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtbank As System.Windows.Forms.ComboBox
    Friend WithEvents txtaccno As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtbranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtamt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents txtmodchamt As System.Windows.Forms.TextBox
    Friend WithEvents txtmodacno As System.Windows.Forms.TextBox
    Friend WithEvents txtoeid As System.Windows.Forms.TextBox
    Friend WithEvents txtRctAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblRctAmt As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicks on these button columns reach the code through the grid's cell events, not through
    ''' per-button handlers.
    ''' </summary>
    Friend WithEvents colselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colmodify As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colpno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaydate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbillamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheckstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblType As System.Windows.Forms.Label

    Dim pa As New purchaseaccountsclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim mac As New machinepurchaseentryclass
    Dim sun As New sundryclass
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim op As New operations
    Dim fc As New Finantialclass
    Dim con As New connectionclass
    ''' <summary>
    ''' These start as 0, Nothing and 0.0, and every method on the form shares them.
    ''' </summary>
    Dim i As Integer, disid As String
    Dim bal As Double
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so con must stay
    ''' declared above this line; otherwise dupconstr would be called on Nothing.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr())
    ''' <summary>
    ''' Starts as Nothing and is meant to hold a transaction on con1 across calls.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Callers can set these after construction; they start as Nothing and False.
    ''' </summary>
    Public Trn_Type As String
    Public CheckIsDebtor As Boolean
    Private User As New clsUserRights

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
