' Declares a partial Windows Forms class holding menu items for customers, packages, users,
' reports and service records, plus state shared by the form: the current user's name, ID, rights
' object and privilege string, and a SQL connection and transaction slot. The connection is built
' from the connection string returned by connectionclass.dupconstr when the form is created.
' Dispose releases the designer's component container before handing off to the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class master1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the rest of this partial class attach to these items through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents NewAmcCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivatePackageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUserToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradingAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AMCVisitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MachineWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockByPurchaseReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuatationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampingReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'Declaration
    Public privilage As String
    ''' <summary>
    ''' Field initializers run in declaration order, so con must stay above con1, whose initializer
    ''' calls con.dupconstr.
    ''' </summary>
    Dim con As New connectionclass
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr())
    Private trans As SqlTransaction
    ''' <summary>
    ''' Public, so code outside this class can read or assign the logged-in user's details.
    ''' </summary>
    Public User_Name As String
    Public User_ID As Integer
    Public User As New clsUserRights
    Private DtErr As New clsDataErrors
    Private User_Admin As String
    '****************************************
    Private TypOfPackage As String
    Private GST As String
    '***************************************
    Private com As New companyregisteration

    ''' <summary>
    ''' Field initializers, including the unopened SqlConnection, have already run when
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, not from the finalizer
        ' path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
