' Writes the count, s_choice and state fields onto one machine purchase master row, using the
' connection and transaction the caller supplies, so the change commits or rolls back with the
' caller's other work.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.EventArgs
Imports System.Object

Partial Public Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    Public Function updateMachinePurchase_byCount(ByVal purchaseNo As Integer, ByVal count As Integer, ByVal s_choice As String, ByVal state As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim flag As Integer = 0
        ' Only rows with status 0 and the given purchase number change, so any other row leaves
        ' the update matching nothing.
        Dim cmd As New SqlCommand("update MECHINE_PURCHASE_MASTER Set count=@count,s_choice=@s_choice,state=@state where status=0 and PURCHASENO=@PURCHASENO", con1, trans)
        cmd.Parameters.Add("@PURCHASENO", SqlDbType.BigInt, 8).Value = purchaseNo
        cmd.Parameters.Add("@count", SqlDbType.BigInt, 8).Value = count
        cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 150).Value = s_choice
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 208).Value = state
        ' The rows-affected count is returned as is, so 0 means no matching row was found.
        flag = cmd.ExecuteNonQuery()
        Return flag
    End Function

End Class
