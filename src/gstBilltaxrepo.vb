' Declares the controls and shared fields of a Windows Forms window that collects report filters
' and shows tax rows in two grids. The filters are a from/to date range and combo boxes for TIN,
' distributor, state, company, category, sub-category, item, form and invoice type. A progress
' bar, status label, background worker and save-file dialog sit alongside the grids. The
' constructor must build the controls before anything touches them, and Dispose tears down the
' designer container before the base form.
Imports System
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is a Friend WithEvents field, so a method can attach to its events with a
    ''' Handles clause, and the field starts as Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTin As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPrintNew As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmbSubcat As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cmbDist As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so any handler reading
    ''' or setting the grids, pb1 or lblStatus must do so from ProgressChanged or
    ''' RunWorkerCompleted, which run back on the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbForm As System.Windows.Forms.ComboBox
    Friend WithEvents lblForm As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnpri1 As System.Windows.Forms.Button
    Friend WithEvents cmbinvty As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Two separate grids are declared here; because Visual Basic names are case-insensitive,
    ''' renaming Dgv to dgv1 (or the reverse) would clash with the other field.
    ''' </summary>
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btncompo As System.Windows.Forms.Button
    ''' <summary>
    ''' The col-prefixed fields from here through coltype name per-bill columns: serial, number,
    ''' date, TIN, distributor, address, state, GST, taxable value, each tax, net, discount,
    ''' freight, cess and type.
    ''' </summary>
    Friend WithEvents colSlNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDistributer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIGST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNetAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFright As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcess As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This second col group repeats the bill columns and adds an HSN column plus paired rate and
    ''' amount columns for CGST, SGST and IGST, and an item cess column.
    ''' </summary>
    Friend WithEvents colpno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltin1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldis1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coladd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colgst1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmac1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colhsn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxa1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgst2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgstamt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSGST2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgstamt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coligst1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coligstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemcess As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxam1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colnet1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldis2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colfri1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcess1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpno4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltype1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Public, so code holding a reference to the form can set it before the form is used; until
    ''' then it is Nothing.
    ''' </summary>
    Public Trn_Type As String
    ''' <summary>
    ''' Field initializers run in declaration order and before the constructor body, so con must
    ''' stay declared above con1, whose initializer calls con.dupconstr().
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Creating a SqlConnection only stores the connection string; it is not opened here, so each
    ''' query path has to open it and should close it afterwards. The connection is built once per
    ''' form instance, before InitializeComponent runs.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr())
    ''' <summary>
    ''' A fresh instance is made for each form, so any state these objects hold is not shared with
    ''' other open forms.
    ''' </summary>
    Dim com As New companyregisteration
    Dim op As New operations
    ''' <summary>
    ''' Private and initially Nothing; code reading it must allow for it not having been assigned
    ''' yet.
    ''' </summary>
    Dim state As String
    ''' <summary>
    ''' Created empty with the form rather than left as Nothing, so readers can inspect its Rows or
    ''' Columns without a null check unless something reassigns the field to Nothing.
    ''' </summary>
    Public DTALUVA As New DataTable

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because every WithEvents
    ''' field above is Nothing until it is assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' components is checked for Nothing because it is only created when the designer adds
            ' a component that needs it; when disposing is False the call comes from finalization
            ' and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component that was added to it, such as
                ' the BackgroundWorker and SaveFileDialog if they were registered there.
                components.Dispose()
            End If
        Finally
            ' The base call disposes the form's child controls, including both grids and all combo
            ' boxes, and releases the window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
