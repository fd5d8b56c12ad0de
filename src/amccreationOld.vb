' Declares the fields of a Windows Forms window: one instance each of a set of helper classes, a
' SQL Server connection and a transaction slot, a user-rights object, and the controls that make
' up its layout. The controls include a data grid with typed columns, grouped text boxes, date
' pickers, radio buttons and buttons. All class-level objects with New are created when the form
' is constructed, in the order they are written, before the constructor body runs. Control fields
' hold Nothing until something assigns them, so no code may touch them before the constructor has
' finished its InitializeComponent call.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class amccreationOld
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Declaration of the Variables
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim amc As New amcentryclassOld

    ''' <summary>
    ''' Each of these helper objects is created with New for every form instance, so each open form
    ''' owns its own copies rather than sharing state with other forms, and any work their
    ''' constructors do is paid during form creation.
    ''' </summary>
    Dim oe As New otherexpensesclass
    Dim ch As New customerhistoryclass
    Dim se As New machinesalesentryclass
    Dim cs As New customersearchingclass
    Dim con As New connectionclass
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim cm As New complaintregisterclassOld
    ''' <summary>
    ''' This depends on con already being initialized: VB runs field initializers in textual order,
    ''' so moving this declaration above con would read dupconstr from Nothing and throw a
    ''' NullReferenceException while the form is being constructed. Creating a SqlConnection only
    ''' stores the connection string; nothing opens it here.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Holds Nothing until assigned, so calling Commit or Rollback on it before a transaction has
    ''' been begun and stored here throws a NullReferenceException.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction
    Dim User As New clsUserRights

    ''' <summary>
    ''' The field initializers above run after the base Form constructor and before this body, and
    ''' InitializeComponent must come first here because the control fields are expected to stay
    ''' Nothing until it sets them up.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when called through Dispose() and False when called from the
        ' finalizer, and other managed objects such as the components container may only be
        ' touched in the first case. The Nothing check covers a form whose container was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in both cases so the base Form still releases its window handle and child
        ' controls, even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses; assigning a different
    ''' control to one of these fields moves those handlers to the new control and detaches them
    ''' from the old one.
    ''' </summary>
    Friend WithEvents txtslno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcname As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents dtpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtamount As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnrenew As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtmodelm As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcompanym As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcnamem As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtslnom As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents txtmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcom As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons exclude each other only within the same parent container, so which of rb1,
    ''' rb2, rbold and Rbnew switch each other off depends on the group box each one is placed in.
    ''' </summary>
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtguaranty As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the txt prefix, this is a DateTimePicker, so its date should be read through Value
    ''' as a Date; Text returns a formatted string whose shape depends on the picker's Format
    ''' setting.
    ''' </summary>
    Friend WithEvents txtsaledate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbold As System.Windows.Forms.RadioButton
    Friend WithEvents Rbnew As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Comes from the DevComponents DotNetBar library rather than System.Windows.Forms, so the
    ''' project needs that assembly referenced to build and run.
    ''' </summary>
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents grpbrandall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcbrandall As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtcmodelall As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtcmeslnoall As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents grpplaceall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcplaceall As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents grpnameall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcnameall As System.Windows.Forms.TextBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents txtmodAmcAmt As System.Windows.Forms.TextBox
    Friend WithEvents btnAddnew As System.Windows.Forms.Button
    Friend WithEvents txtCustIDAll As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtSCustID As System.Windows.Forms.TextBox
    Friend WithEvents txtSsCustIDAmc As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblSlNo As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicks on cells of a DataGridViewButtonColumn do not raise a Button.Click event. They arrive
    ''' through the grid's CellContentClick or CellClick events, where a handler must check the
    ''' column index to tell this column apart from the text columns.
    ''' </summary>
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
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMachineID As System.Windows.Forms.Label

End Class
