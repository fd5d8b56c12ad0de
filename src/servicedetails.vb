' Declares the designer half of a Windows Forms form: its Dispose override, the WithEvents
' controls and grid columns it wires up, and the helper objects and database connection the rest
' of the class draws on. Field initializers run when an instance is built, before the constructor
' body calls InitializeComponent. The WithEvents controls stay Nothing until that call assigns
' them. The connection and transaction fields are shared state for the class's other members.
Imports System.Data.SqlClient
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class servicedetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, meaning the call came through
        ' Dispose and not a finalizer; the Nothing check covers a form to which the designer added
        ' no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form call runs in both cases so its own window handle and child controls are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Despite the txt prefix this is a DotNetBar combo box, not a text box.
    ''' </summary>
    Friend WithEvents txtSlNo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTYpe As System.Windows.Forms.Label
    Friend WithEvents DtCmpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRctNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ExpCtrl As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents dgvcmp As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblMachineID As System.Windows.Forms.Label
    Friend WithEvents lblOldMachineId As System.Windows.Forms.Label
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colserviceno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCust As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coladdress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cxolComapny As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComplaint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwarantystatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaintdate As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The brackets let the reserved word Type serve as a field name.
    ''' </summary>
    Friend WithEvents [type] As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRctNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ProgressBackgroundForOnline1 As ProgressBackgroundForOnline

    Dim se As New servicedetailsclass
    Dim op As New operations
    Dim sp As New sparespurchaseentryclass
    Dim oe As New otherexpensesclass
    Dim ch As New customerhistoryclass
    Dim se1 As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim cr As New complaintregisterOld
    Dim con As New connectionclass
    Dim eng As New engineerworkassignclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim cash As New cashclass
    ''' <summary>
    ''' Field initializers run in declaration order, so con is already created when its dupconstr
    ''' value builds this connection; moving this line above con's declaration would read dupconstr
    ''' from Nothing.
    ''' </summary>
    Private con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Declared without a value, so it stays Nothing until some other member of the class assigns
    ''' it.
    ''' </summary>
    Private trans As SqlTransaction
    Dim sparereplace As String
    Dim stampingdetails As String
    Dim mac As New machinepurchaseentryclass
    Dim User As New clsUserRights
    Dim amc As New amcentryclass

    ''' <summary>
    ''' InitializeComponent must run here, or every WithEvents control above stays Nothing and their
    ''' event handlers never attach.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
