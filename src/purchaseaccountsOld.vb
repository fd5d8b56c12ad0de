' A Windows Forms window that declares its input controls (combo boxes, text boxes, radio buttons,
' labels, a print button and a panel) and the columns of a data grid. It also keeps one instance
' of each helper class, a SQL connection built from a helper's connection string, and a
' transaction field, all alive for the life of the form. The constructor calls
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as in a finalizer call, only the base cleanup runs and the
        ' managed container is left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own window and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses.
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
    ''' <summary>
    ''' The grid's button and text columns are declared together; clicks on button cells are raised
    ''' through the grid's cell events.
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
    Friend WithEvents txtRctAmt As System.Windows.Forms.TextBox
    Friend WithEvents lblRctAmt As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnprnt As System.Windows.Forms.Button

    ''' <summary>
    ''' Field initializers like these run before the constructor body, so each form gets its own
    ''' helper objects before InitializeComponent is called.
    ''' </summary>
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
    Dim i As Integer
    Dim disid As String
    Private bal As Double

    ''' <summary>
    ''' Fields initialize in declaration order, so con must stay above this line; otherwise con
    ''' would still be Nothing and the dupconstr call would throw.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr())
    ''' <summary>
    ''' trans stays Nothing until code assigns it.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Public fields let a caller set these values on the form object from outside.
    ''' </summary>
    Public Trn_Type As String
    Public CheckIsDebtor As Boolean

    Private User As New clsUserRights

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
