' Builds a flat print table from the supplier payment grid and hands it to a print form. Each
' copied grid row also repeats the company details from COMPANYMASTER and the total, paid and
' balance figures from the form's text boxes. This lets the report show its header and totals from
' any row.
Imports System.Data.SqlClient
Partial Public Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    Private Sub Btnprnt_Click(sender As System.Object, e As System.EventArgs) Handles Btnprnt.Click
        ' A count of 1 is treated as empty because the loop below skips the grid's last row.
        If cbosuper.Text.Trim = "" Or dgv.Rows.Count = 1 Then
            MsgBox("No Records To Print", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim da As SqlDataAdapter
        Dim ds As New DataTable
        ' The column order of this SELECT fixes the ordinal indexes used below, for example 6 for
        ' Cst.
        da = New SqlDataAdapter(" SELECT  Company, Address, Phone,Mobile, Email, Tin, Cst  FROM COMPANYMASTER   WHERE  (STATUS = 0)", con.dupcon)
        da.Fill(ds)
        Dim wn As New DataTable
        wn.Columns.Add("Company")
        wn.Columns.Add("Cst")
        wn.Columns.Add("Address")
        wn.Columns.Add("Ph")
        wn.Columns.Add("EmailID")
        wn.Columns.Add("Tin")
        wn.Columns.Add("Mob")
        wn.Columns.Add("SupplierName")
        wn.Columns.Add("pDate")
        wn.Columns.Add("PurchaseNo")
        wn.Columns.Add("ActualAmt")
        wn.Columns.Add("PaymentMode")
        wn.Columns.Add("BankAmt")
        wn.Columns.Add("PaidAmt")
        wn.Columns.Add("TotalAmount")
        wn.Columns.Add("PaidAmount")
        wn.Columns.Add("BalanceAmount")
        wn.Columns.Add("paid")

        ' The loop stops at Count - 2, so with 4 grid rows, rows 0 to 2 are copied.
        For i As Integer = 0 To dgv.Rows.Count - 2
            wn.Rows.Add()
            ' This needs at least one STATUS 0 company row, otherwise indexing row 0 throws.
            wn.Rows(i)("Company") = ds.Rows(0)(0)
            wn.Rows(i)("Address") = ds.Rows(0)(1)
            wn.Rows(i)("Ph") = ds.Rows(0)(2)
            wn.Rows(i)("Cst") = ds.Rows(0)(6)
            wn.Rows(i)("EmailID") = ds.Rows(0)(4)
            wn.Rows(i)("Tin") = ds.Rows(0)(5)
            wn.Rows(i)("Mob") = ds.Rows(0)(3)
            wn.Rows(i)("SupplierName") = cbosuper.Text.ToUpper.Trim
            wn.Rows(i)("pDate") = Convert.ToDateTime(dgv.Rows(i).Cells("colPaydate").Value).ToShortDateString
            wn.Rows(i)("PurchaseNo") = dgv.Rows(i).Cells("colpno").Value
            wn.Rows(i)("ActualAmt") = dgv.Rows(i).Cells("colbillamt").Value
            wn.Rows(i)("PaymentMode") = dgv.Rows(i).Cells("colmode").Value
            wn.Rows(i)("BankAmt") = dgv.Rows(i).Cells("DataGridViewTextBoxColumn12").Value
            ' "Paid" reaches the "paid" column because DataTable column lookup ignores case when
            ' the name is unambiguous.
            wn.Rows(i)("Paid") = dgv.Rows(i).Cells("DataGridViewTextBoxColumn14").Value
            wn.Rows(i)("TotalAmount") = txttotalamt.Text.ToUpper.Trim
            wn.Rows(i)("PaidAmount") = txtpaidamt.Text.ToUpper.Trim
            wn.Rows(i)("BalanceAmount") = txtBalance.Text.ToUpper.Trim
        Next

        ' The table is passed in before the form is shown.
        puraccntprint.PURCHASEPRINT(wn)
        puraccntprint.Show()

    End Sub
End Class
