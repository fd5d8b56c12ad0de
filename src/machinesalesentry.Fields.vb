' Holds the helper objects and the extra SQL connection that the rest of this form's partial class
' shares, builds the form's controls on construction, and releases designer components on
' disposal.
Imports System.Data.SqlClient
Partial Public Class machinesalesentry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim op As New operations
    Dim con As New connectionclass
    Dim se As New machinesalesentryclass
    Dim lmo As New lmomasterclass
    Dim oe As New otherexpensesclass
    Dim bank As New bankdetailsclass
    Dim sun As New sundryclass
    Dim ch As New customerhistoryclass
    Dim co As New companyregisteration
    Dim cs As New customersearchingclass
    Dim mac As New machinepurchaseentryclass
    Dim com As New companyregisteration
    Dim cash As New cashclass
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Field initializers run in declaration order, so con must stay declared above this line or
    ''' con1 would call dupconstr on Nothing.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr())
    Dim macclass As New MacAddress
    Dim User As New clsUserRights
    Dim p As New PrePrintedFunctions

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created none, so the check avoids a null call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
