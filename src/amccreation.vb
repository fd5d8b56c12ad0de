' Holds the designer-side half of a partial Windows Forms form: control and grid-column fields, a
' set of helper objects, one SQL connection with a transaction slot, and the constructor and
' disposal code. Field initializers run first, in declaration order, and then the constructor
' builds the controls through InitializeComponent. Disposal releases the designer's component
' container before passing control to the base form.
Imports System.Data.SqlClient
Imports CrystalDecisions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any Handles clauses for these controls attach when the fields are
    ''' assigned, and the fields stay Nothing until InitializeComponent sets them.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtslnom As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcompanym As System.Windows.Forms.ComboBox
    Friend WithEvents txtmodelm As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMachineID As System.Windows.Forms.Label
    Friend WithEvents colsl As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a button column, like bntselect1, so clicks arrive as grid cell events, not as
    ''' button Click events.
    ''' </summary>
    Friend WithEvents colRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModelm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMSl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOldorNew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblOldMachineID As System.Windows.Forms.Label
    Friend WithEvents bntselect1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents coplcustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwarrantyperiod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colduedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCustID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCSLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachiineID1 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private amc As New amcentryclass
    Private oe As New otherexpensesclass
    Private ch As New customerhistoryclass
    Private se As New machinesalesentryclass
    Private cs As New customersearchingclass
    Private con As New connectionclass
    Private cash As New cashclass
    Private com As New companyregisteration
    Private fc As New Finantialclass
    Private cm As New complaintregisterclass
    ''' <summary>
    ''' VB runs field initializers in textual order, so con must be declared above this line.
    ''' Otherwise dupconstr would be read from Nothing and construction would throw. The connection
    ''' is only created here, not opened.
    ''' </summary>
    Private con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Starts as Nothing and is not assigned anywhere in this file.
    ''' </summary>
    Private trans As SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' cst and tin are plain strings that start as Nothing.
    ''' </summary>
    Dim cst As String
    Dim tin As String

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, managed objects are left alone. components is Nothing if no
        ' container-tracked components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
