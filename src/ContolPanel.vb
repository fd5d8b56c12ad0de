Imports System.Data.SqlClient
''' <summary>
''' The shortcut panel master1 shows as a child window when the user may view shortcuts. Each
''' button stands for one master1 menu item and runs that item's own handler, so it opens its form
''' the way the menu does. A button is enabled only when the user's roles grant that menu and
''' master1 shows it, so the package and privilege rules of master1.Main hold here too.
''' MenuIsEnableInMaster1 also tells the voucher menus which form to open.
''' </summary>
Public Class ContolPanel
    Dim con As New connectionclass

    Private Function MenuOf(ByVal btn As Button) As ToolStripMenuItem
        If btn Is btnSales Then Return master1.ToolStripMenuItem2
        If btn Is btnPurchase Then Return master1.EntryToolStripMenuItem
        If btn Is btnStamping Then Return master1.RvStampingToolStripMenuItem
        If btn Is btnService Then Return master1.ServiceDetailsToolStripMenuItem1
        If btn Is btnReceipt Then Return master1.ReceipEntryToolStripMenuItem
        Return master1.ReportToolStripMenuItem
    End Function

    Private Sub ContolPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each btn As Button In New Button() {btnSales, btnPurchase, btnStamping, btnService, btnReceipt, btnStock}
            Dim item As ToolStripMenuItem = MenuOf(btn)
            btn.Enabled = item.Available AndAlso MenuIsEnableInMaster1(master1.User_ID, item.Name)
        Next
    End Sub

    Private Sub Shortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSales.Click, btnPurchase.Click, btnStamping.Click, btnService.Click, btnReceipt.Click, btnStock.Click
        MenuOf(sender).PerformClick()
    End Sub

    ''' <summary>
    ''' True when one of the user's roles holds the master1 menu of that name. The admin (-1) holds
    ''' every menu. A failed read shows the message and answers False.
    ''' </summary>
    Public Function MenuIsEnableInMaster1(ByVal UserId As Integer, ByVal MenuName As String) As Boolean
        If UserId = -1 Then Return True
        Try
            Dim cmd As New SqlCommand("select count(*) from user_menus m inner join user_roles r on r.menu_id=m.menu_id where m.master_form=1 and r.user_id=@user_id and upper(m.menu_name)=upper(@menu_name)", con.dupcon)
            cmd.Parameters.Add("@user_id", SqlDbType.Int).Value = UserId
            cmd.Parameters.Add("@menu_name", SqlDbType.VarChar, 250).Value = MenuName
            Dim n As Integer = cmd.ExecuteScalar
            cmd.Connection.Close()
            Return n > 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
End Class
