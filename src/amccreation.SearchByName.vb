' Fills the dgv grid with customer records that match the name typed in txtcname, refreshing the
' grid on every keystroke. loadbyname gets the main rows from amc.fetchbyname, then calls
' GetTinCst once per row to add the tin and cst values from customer_records. loadbycompany and
' loadbymodel fill the same grid columns and also label rows whose due date has passed. Each load
' clears dgv first, so the grid only ever shows the result of the latest load.
Imports System.Data.SqlClient
Partial Public Class amccreation
    Inherits System.Windows.Forms.Form

    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcname.TextChanged
        ' If loading fails here, the form closes and the login form is shown instead.
        Try
            loadbyname()
        Catch ex As Exception
            Close()
            login.Show()
        End Try
    End Sub

    Sub loadbyname()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            ' Clearing the grid first lets each keystroke replace the previous results instead of
            ' adding to them.
            dgv.Rows.Clear()
            ' The trimmed text gets a trailing "%", so typing "  Ra" sends "Ra%" along with the
            ' literal "New".
            dt = amc.fetchbyname(txtcname.Text.Trim + "%", "New")
            For i = 0 To dt.Rows.Count - 1
                ' NewRowIndex is read before Add because Add inserts ahead of the placeholder new
                ' row, so the added row takes exactly this index.
                Dim j As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(j).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(j).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(j).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(j).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(j).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(j).Cells(6).Value = dt.Rows(i)(5)
                Dim dtinc As New DataTable
                dtinc.Rows.Clear()
                ' The name and place just written into cells 1 and 2 are the lookup key for tin
                ' and cst.
                dtinc = GetTinCst(dgv.Rows(j).Cells(1).Value, dgv.Rows(j).Cells(2).Value)
                ' With no matching record, the coltin and colcst cells stay empty. If several
                ' records match, only the first is used.
                If dtinc.Rows.Count > 0 Then
                    dgv.Rows(j).Cells("coltin").Value = dtinc.Rows(0)(0)
                    dgv.Rows(j).Cells("colcst").Value = dtinc.Rows(0)(1)
                End If

                dgv.Rows(j).Cells("colAddress").Value = dt.Rows(i)(8)
                ' DBNull values get display defaults: "-" for the customer ID and "0.00" for the
                ' amount.
                dgv.Rows(j).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(9)), "-", dt.Rows(i)(9))
                dgv.Rows(j).Cells("colAmount").Value = IIf(IsDBNull(dt.Rows(i)(10)), "0.00", dt.Rows(i)(10))
                dgv.Rows(j).Cells("colcSlNo").Value = dt.Rows(i)(11)
                dgv.Rows(j).Cells("colSpare").Value = dt.Rows(i)(12)
                dgv.Rows(j).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(13)), "", dt.Rows(i)(13))
            Next
        Catch ex As Exception

        End Try
    End Sub

    Function GetTinCst(ByVal Name As String, ByVal Place As String) As DataTable
        Dim dt As New DataTable
        ' The query is parameterized and only matches records with status 0. Fill opens and closes
        ' the connection itself when it is not already open.
        Dim da As New SqlDataAdapter("select tin ,cst from customer_records where status=0 and name=@name and place=@place", con.dupcon())
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = Name
        da.SelectCommand.Parameters.Add("@Place", SqlDbType.VarChar, 500).Value = Place
        da.Fill(dt)
        Return dt
    End Function

    Sub loadbycompany()
        Dim dt As New DataTable
        dt.Rows.Clear()
        dgv.Rows.Clear()
        For i = 0 To dt.Rows.Count - 1
            Dim j As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(j).Cells(1).Value = dt.Rows(i)(0)
            dgv.Rows(j).Cells(2).Value = dt.Rows(i)(1)
            dgv.Rows(j).Cells(3).Value = dt.Rows(i)(2)
            dgv.Rows(j).Cells(4).Value = dt.Rows(i)(3)
            dgv.Rows(j).Cells(5).Value = dt.Rows(i)(4)
            dgv.Rows(j).Cells(6).Value = dt.Rows(i)(5)
            dgv.Rows(j).Cells(8).Value = dt.Rows(i)(7)
            ' A row is labelled "Warranty Exceeds" when its due date is earlier than today.
            ' Otherwise column 7 shows the source value from column 6.
            If dgv.Rows(j).Cells("colduedate").Value < Date.Today Then
                dgv.Rows(j).Cells(7).Value = "Warranty Exceeds"
            Else
                dgv.Rows(j).Cells(7).Value = dt.Rows(i)(6)
            End If
            dgv.Rows(j).Cells(9).Value = dt.Rows(i)(8)

            dgv.Rows(j).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(9)), "-", dt.Rows(i)(9))
            dgv.Rows(j).Cells("colAmount").Value = IIf(IsDBNull(dt.Rows(i)(10)), "0.00", dt.Rows(i)(10))
            dgv.Rows(j).Cells("colcSlNo").Value = dt.Rows(i)(11)
            dgv.Rows(j).Cells("colSpare").Value = dt.Rows(i)(12)
        Next
    End Sub

    Sub loadbymodel()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            For i = 0 To dt.Rows.Count - 1
                Dim j As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(j).Cells(1).Value = dt.Rows(i)(0)
                dgv.Rows(j).Cells(2).Value = dt.Rows(i)(1)
                dgv.Rows(j).Cells(3).Value = dt.Rows(i)(2)
                dgv.Rows(j).Cells(4).Value = dt.Rows(i)(3)
                dgv.Rows(j).Cells(5).Value = dt.Rows(i)(4)
                dgv.Rows(j).Cells(6).Value = dt.Rows(i)(5)
                dgv.Rows(j).Cells(8).Value = dt.Rows(i)(7)
                ' Same due-date rule as in loadbycompany: a date before today replaces the column
                ' 7 value with "Warranty Exceeds".
                If dgv.Rows(j).Cells("colduedate").Value < Date.Today Then
                    dgv.Rows(j).Cells(7).Value = "Warranty Exceeds"
                Else
                    dgv.Rows(j).Cells(7).Value = dt.Rows(i)(6)
                End If
                dgv.Rows(j).Cells(9).Value = dt.Rows(i)(8)

                dgv.Rows(j).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i)(9)), "-", dt.Rows(i)(9))
                dgv.Rows(j).Cells("colAmount").Value = IIf(IsDBNull(dt.Rows(i)(10)), "0.00", dt.Rows(i)(10))
                dgv.Rows(j).Cells("colcSlNo").Value = dt.Rows(i)(11)
                dgv.Rows(j).Cells("colSpare").Value = dt.Rows(i)(12)
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
