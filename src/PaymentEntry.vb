' Declares a partial Windows Forms payment-entry form: the designer-managed controls, grid columns
' and disposal logic, plus per-form helper objects and a SQL connection. Field initializers run in
' textual order before the constructor body calls InitializeComponent.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PaymentEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form disposal still runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents colchequeno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchequedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchequeamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpaymode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chamt As System.Windows.Forms.TextBox
    Friend WithEvents payamt As System.Windows.Forms.TextBox
    Friend WithEvents accno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents paymode As System.Windows.Forms.TextBox
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Dim con As New connectionclass
    Dim bank As New bankdetailsclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim cash As New cashclass
    ''' <summary>
    ''' This initializer reads con, so it must stay below the con declaration; moved above it, con
    ''' would still be Nothing.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Holds Nothing until a transaction is assigned.
    ''' </summary>
    Dim trans As SqlTransaction
End Class
