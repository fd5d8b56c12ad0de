' A Windows Forms window built on the DotNetBar Office2007Form base, declaring its buttons, text
' boxes, list boxes, radio buttons, combo boxes, group boxes and a file dialog as WithEvents
' fields, plus a private SQL Server connection object. The constructor runs InitializeComponent,
' and Dispose releases the designer's component container before handing off to the base form.
Imports System.Data.SqlClient
Imports System.String
Imports System.ComponentModel
Imports System.Data.OleDb
Imports core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a control to one attaches any
    ''' handler that names it in a Handles clause, and reassigning the field detaches those handlers
    ''' from the previous instance.
    ''' </summary>
    Friend WithEvents btnbrows As System.Windows.Forms.Button
    Friend WithEvents txtdbpath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtddbpath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbDataType As System.Windows.Forms.RadioButton
    Friend WithEvents rbColumn As System.Windows.Forms.RadioButton
    Friend WithEvents rbTable As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rbDefault As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lst1 As System.Windows.Forms.ListBox
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents lst3 As System.Windows.Forms.ListBox
    Friend WithEvents txtTbl As System.Windows.Forms.TextBox
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents lblL3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtComp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUid As System.Windows.Forms.TextBox
    Friend WithEvents rbU As System.Windows.Forms.RadioButton
    Friend WithEvents rbw As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbTable As System.Windows.Forms.ComboBox
    Friend WithEvents cmbColomn As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonX7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents rbNull As System.Windows.Forms.RadioButton
    Friend WithEvents lst4 As System.Windows.Forms.ListBox
    Friend WithEvents lblL4 As System.Windows.Forms.Label
    Friend WithEvents btnColDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTblDel As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Dim at class level makes this field Private to the form. Each form instance gets its own
    ''' SqlConnection, created with no connection string, so one must be set before the connection
    ''' can be opened.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields, since they stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes base-class cleanup run whether or not releasing the components
        ' succeeds.
        Try
            ' The disposing flag is False when Dispose is reached from the finalizer, so the
            ' component container is released only on an explicit Dispose call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs even if components.Dispose throws, so the window handle and base resources
            ' are still released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
