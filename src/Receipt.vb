' Declares the controls of a receipt entry form as designer fields: a DataGridView with named
' columns, text boxes, date pickers, combo boxes, radio buttons, buttons and DotNetBar panels. It
' also declares the helper objects, SQL connection and transaction that the form's other code
' shares. Disposal releases the component container and then always runs the base form's cleanup.
' The constructor's only step is InitializeComponent, and the field initializers run before it, so
' the helper objects and connection already exist at that point.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the component container throws,
        ' so the form's own resources are still freed.
        Try
            ' Components are released only on explicit disposal; when disposing is False, other
            ' managed objects must not be touched. The null check covers a form whose container
            ' was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs after the form's own cleanup and on every path, including after an
            ' exception.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses. Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtincharge As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpPaydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpcdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtcamt As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment As System.Windows.Forms.TextBox
    Friend WithEvents txttotalbal As System.Windows.Forms.TextBox
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txtbank As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttotalpaid As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txttotalamount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtactual As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cbobranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix, txtaccno and txttobank are ComboBoxes, while txtaccno1 and
    ''' txttobank1 further down are TextBoxes. Code that reads them must use the right control type.
    ''' </summary>
    Friend WithEvents txtaccno As System.Windows.Forms.ComboBox
    Friend WithEvents txttobank As System.Windows.Forms.ComboBox
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' gbxmode is a Label, not a GroupBox, despite its prefix.
    ''' </summary>
    Friend WithEvents gbxmode As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtaccno1 As System.Windows.Forms.TextBox
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents txttobank1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblid As System.Windows.Forms.Label
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents txtcinhand As System.Windows.Forms.TextBox
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtoeid As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cbostation is a TextBox, not a ComboBox, so it has a Text value but no item list.
    ''' </summary>
    Friend WithEvents cbostation As System.Windows.Forms.TextBox
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a button column, so clicks on its cells arrive as grid cell events rather than as
    ''' Button Click events.
    ''' </summary>
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colincharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaydate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayment1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBalAmt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltobank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colaccno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' These helper instances are created once per form instance when it is constructed, and all of
    ''' this form's code shares them.
    ''' </summary>
    Dim con As New connectionclass
    Dim cash As New cashclass
    Dim bank As New bankdetailsclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Field initializers run in declaration order, so con must stay declared above this line; con1
    ''' reads con.dupconstr while it is being initialized. The connection is only created here, not
    ''' opened.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' The transaction starts as Nothing, so code must assign it before using it.
    ''' </summary>
    Dim trans As SqlTransaction
    Dim User As New clsUserRights
    ''' <summary>
    ''' Because it has no initializer, i starts at zero, and the form's code shares it as a field.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' The field initializers above run before this body, so InitializeComponent can already use
    ''' con, cash and the other helpers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
