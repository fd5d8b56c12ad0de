' Holds the designer-side declarations for a Windows Forms window that registers complaints. Its
' fields are the helper objects the form works through and the controls it shows: a grid with a
' button column and text columns, entry and search text boxes, radio buttons, group boxes and
' buttons. The constructor calls InitializeComponent, which creates and lays out the controls
' declared here. Dispose releases the designer's component container before the base form tears
' itself down.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class complaintregisterOld
    Inherits System.Windows.Forms.Form

    'diffrent class objects
    Dim com As New complaintregisterclassOld
    Dim amc As New amcentryclassOld
    Dim cs As New customersearchingclass
    Dim con As New connectionclass
    ''' <summary>
    ''' User is declared alongside the other helpers but not referenced in the code shown here.
    ''' </summary>
    Dim User As New clsUserRights

    ''' <summary>
    ''' InitializeComponent must run before any control field below is used, because every
    ''' WithEvents field is Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is False when the call comes from finalization, and managed
        ' components must not be touched then. The container can also be Nothing when no component
        ' was placed in it, so both checks are needed to avoid a null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called outside the If so the base form still releases its own window handle and child
        ' controls whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so any handler with a Handles clause on dgv is attached automatically
    ''' when InitializeComponent assigns the grid. Reassigning the field moves those handlers to the
    ''' new object.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmodelm As System.Windows.Forms.TextBox
    Friend WithEvents txtslnom As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblcomplaint As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcompanym As System.Windows.Forms.TextBox
    Friend WithEvents dtpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblcno As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach this button and the other controls
    ''' directly, not only this form's own code.
    ''' </summary>
    Friend WithEvents Btnregister As System.Windows.Forms.Button
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcnamem As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' rbold and Rbnew are radio buttons placed together, so only one of them is checked within
    ''' their container at a time.
    ''' </summary>
    Friend WithEvents rbold As System.Windows.Forms.RadioButton
    Friend WithEvents Rbnew As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcom As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtslno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcname As System.Windows.Forms.TextBox
    Friend WithEvents txtcomplaint As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtplacesearch As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' txtamcdate, txtwithspare, txtaddress and txtservicestatus mirror the colduedate,
    ''' colwithspare, coladdress and colservicestatus grid columns declared further down.
    ''' </summary>
    Friend WithEvents txtamcdate As System.Windows.Forms.TextBox
    Friend WithEvents txtwithspare As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtservicestatus As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpplaceall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcplaceall As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents grpnameall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcnameall As System.Windows.Forms.TextBox
    Friend WithEvents txtcbrandall As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grpbrandall As System.Windows.Forms.GroupBox
    Friend WithEvents txtcmodelall As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtcmeslnoall As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only control here that is not from System.Windows.Forms comes from the DevComponents
    ''' DotNetBar library, so the project needs that library referenced to build.
    ''' </summary>
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents txtComplaintRegno As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtCustIDAll As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCustIDCmp As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSCustID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicks on a DataGridViewButtonColumn cell raise the grid's CellContentClick event rather
    ''' than a Click event on the column. A handler tells it apart from the other columns by its
    ''' column index.
    ''' </summary>
    Friend WithEvents bntselect1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colcustc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colph As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colduedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colservicestatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coladdress As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' colCustID and colmanchineID sit at the end of the column list, so their display position
    ''' follows the designer's column order unless DisplayIndex is changed.
    ''' </summary>
    Friend WithEvents colCustID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmanchineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMachineId As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed from the evleto namespace, which is part of this program, not a framework type.
    ''' </summary>
    Friend WithEvents ProgressBackgroundForOnline1 As evleto.ProgressBackgroundForOnline
End Class
