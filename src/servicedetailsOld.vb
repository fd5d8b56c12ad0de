' Declares the state of a Windows form: one instance of each helper class it works with, a second
' SQL connection built from the shared connection settings, an unset transaction field and two
' text fields. The constructor builds the designer controls, and Dispose frees the designer's
' component container.
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim se As New servicedetailsclassOld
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
    ''' Fields initialize in declaration order, so con above already exists when its dupconstr is
    ''' read here.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Dim sparereplace As String
    Dim stampingdetails As String
    Dim mac As New machinepurchaseentryclass
    Dim User As New clsUserRights

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, and only when the designer
        ' created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
