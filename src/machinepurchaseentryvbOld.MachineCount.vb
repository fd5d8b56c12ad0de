' Counts the grid's rows and writes a count, choice and state onto a purchase master record. The
' update runs on a connection and transaction the caller supplies, so the caller must open and
' begin them first and then commit or roll back.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    Private Sub rb1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub rb3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "   Purchase Machine   "

    Public Function getMachineNos() As Integer
        Dim rows As Integer = 0
        ' Subtracts one from the grid's row count, so an empty grid gives -1.
        rows = dgv.RowCount - 1
        Return rows
    End Function

    Public Function updateMachinePurchase_byCount(ByVal purchaseNo As Integer, ByVal count As Integer, ByVal s_choice As String, ByVal state As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd_purchase As SqlCommand
        Dim n As Integer = 0
        ' Only a record with status 0 and the given purchase number is changed.
        cmd_purchase = New SqlCommand("update MECHINE_PURCHASE_MASTER Set count=@count,s_choice=@s_choice,state=@state where status=0 and PURCHASENO=@PURCHASENO", con1, trans)

        cmd_purchase.Parameters.Add("@PURCHASENO", SqlDbType.BigInt, 8).Value = purchaseNo
        cmd_purchase.Parameters.Add("@count", SqlDbType.BigInt, 8).Value = count
        cmd_purchase.Parameters.Add("@s_choice", SqlDbType.VarChar, 150).Value = s_choice
        cmd_purchase.Parameters.Add("@state", SqlDbType.VarChar, 208).Value = state
        ' Returns the number of rows affected; 0 means no matching record with status 0 was found.
        n = cmd_purchase.ExecuteNonQuery
        Return n
    End Function
#End Region

End Class
