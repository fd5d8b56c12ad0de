' Holds the control fields and data-access state of a Windows form for entering company details,
' with text boxes, combo boxes, radio buttons, a progress bar and a folder browser. Field
' initializers create the helper objects and SQL connections when the form is constructed, before
' the constructor calls InitializeComponent to build the controls. Connections are created but not
' opened here, and the transaction fields start as Nothing, so any method using them must open a
' connection and begin a transaction first.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these fields receive the controls' events,
    ''' and reattaches those handlers whenever a field is assigned a new control.
    ''' </summary>
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents txttin As System.Windows.Forms.TextBox
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents bntsearch As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bntclear As System.Windows.Forms.Button
    Friend WithEvents txtcst As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bntmodify As System.Windows.Forms.Button
    Friend WithEvents bntsubmit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtdbpath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnbrows As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents cboDistributer As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboExicutive As System.Windows.Forms.ComboBox
    Friend WithEvents lblSaleExicutive As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbSales As System.Windows.Forms.RadioButton
    Friend WithEvents rdAdvt As System.Windows.Forms.RadioButton
    Friend WithEvents rbInternet As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnnext As System.Windows.Forms.Button
    Friend WithEvents btnModifyDb3 As System.Windows.Forms.Button
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtscode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGsd_no As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label

    ''' <summary>
    ''' Form-level fields, so a transaction begun in one member of the class can be committed or
    ''' rolled back from another; each stays Nothing until assigned.
    ''' </summary>
    Dim onlinetrans As SqlTransaction
    Dim trans As SqlTransaction
    Dim tabletrans As SqlTransaction
    Dim i As Integer
    Dim con As New connectionclass
    ''' <summary>
    ''' Built from con.onlineconstr during field initialization, so that value must already be
    ''' usable when the form is constructed; the connection itself stays closed.
    ''' </summary>
    Dim cononline As New SqlConnection(con.onlineconstr)
    ''' <summary>
    ''' Public, so code creating the form can set it from outside.
    ''' </summary>
    Public ServerName As String
    ''' <summary>
    ''' User Instance=True attaches Database3.mdf, beside the program, to a per-user SQL Server
    ''' Express instance. A connection attempt gives up after 30 seconds.
    ''' </summary>
    Dim cn As New SqlClient.SqlConnection("Data Source=.\SQLEXPRESS;AttachDbFilename=" & Application.StartupPath & "\Database3.mdf;Integrated Security=True;Connect Timeout=30;User Instance=True")
    ''' <summary>
    ''' Created with no connection string, so one must be assigned before it is opened.
    ''' </summary>
    Dim con1 As New SqlConnection
    ''' <summary>
    ''' Each form instance gets its own companyregisteration object.
    ''' </summary>
    Dim com As New companyregisteration

    ''' <summary>
    ''' Field initializers above run before this body, so the connections and helpers already exist
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call; when disposing is
        ' False, they are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base Form always does its own cleanup.
        MyBase.Dispose(disposing)
    End Sub
End Class
