' Event handlers for a customer and AMC form: they move between forms and fields, re-run customer
' lookups as ID boxes change, and switch which of three filter group boxes is usable. A clicked
' label enables one group and disables the other two. The form also inserts a customer record
' through a connection and transaction supplied by the caller. The insert never opens, commits or
' rolls back anything itself.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.DataRow
Imports System.Data
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Partial Public Class amccreationOld
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hides this form instead of closing it, so its controls keep their current values while
    ''' machinemaster is shown.
    ''' </summary>
    Private Sub btnAddnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddnew.Click
        machinemaster.Show()
        Me.Hide()
    End Sub

    Private Sub txtCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustIDAll.TextChanged
        ' Any exception from the lookup is discarded, so a failed load shows no message and typing
        ' carries on.
        Try

            ' Fires on every change to the text, so each typed character triggers a fresh load.
            loadbyallcustomersCustID()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtamount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamount.TextChanged

    End Sub
    Private Sub txtSCustID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSCustID.KeyDown
        ' Enter moves focus forward to the renew button, and Escape moves it back to the amount
        ' box.
        If e.KeyCode = Keys.Enter Then
            btnrenew.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtamount.Focus()
        End If
    End Sub

    Private Sub txtSsCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSsCustIDAmc.TextChanged
        Try

            loadbyCustID()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtSCustID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSCustID.TextChanged

    End Sub
#Region "particular group disable"

    ''' <summary>
    ''' Label19 enables only the brand group; the Label18 and Label15 handlers below do the same for
    ''' the name and place groups.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        grpbrandall.Enabled = True : grpnameall.Enabled = False : grpplaceall.Enabled = False
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        grpnameall.Enabled = True : grpplaceall.Enabled = False : grpbrandall.Enabled = False
    End Sub

    Private Sub ExpandablePanel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandablePanel1.Click

    End Sub

    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
        grpbrandall.Enabled = False : grpnameall.Enabled = False : grpplaceall.Enabled = True
    End Sub

    Private Sub dgv_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgv.RowsRemoved
        ' Acts only once the grid has no rows left, so removing some of the rows leaves the
        ' customer ID box as it is.
        If dgv.Rows.Count = 0 Then
            txtSCustID.Enabled = True
        End If
    End Sub

#End Region

    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged

    End Sub
#Region "insert"
    ''' <summary>
    ''' Returns the affected-row count reported by ExecuteNonQuery, normally 1 for this single-row
    ''' insert. The command joins the caller's transaction, so the row persists only if the caller
    ''' commits.
    ''' </summary>
    Public Function insertcustomerrecordsSales(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal CustID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' In SQL Server, adding an integer to a datetime adds days. A picked day plus 365 is
        ' therefore one year later, except across a leap day, where it lands one day short of the
        ' anniversary.
        Dim insertCmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile,CustID,amc_duedate)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile,@CustID,@amc_duedate+365)", con1, trans)
        ' Parameters are matched by name, so the order they are added in does not need to follow
        ' the column order in the statement.
        insertCmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        insertCmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        insertCmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        insertCmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        insertCmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        insertCmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        insertCmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        insertCmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        insertCmd.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        insertCmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        insertCmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        insertCmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        insertCmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        insertCmd.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        insertCmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        insertCmd.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        insertCmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        ' Only the date part of the picker is sent, so the stored due date carries a midnight
        ' time.
        insertCmd.Parameters.Add("@amc_duedate", SqlDbType.DateTime).Value = dtpdate.Value.ToShortDateString
        Dim result As Object = insertCmd.ExecuteNonQuery()
        Return CInt(result)
    End Function
#End Region

End Class
