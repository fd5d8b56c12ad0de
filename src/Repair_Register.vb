' Lists completed repair jobs whose complaint date falls between two picked dates, and prints them
' as a report. On load, company details fill three text boxes. Searching, whether by the button or
' by changing either date picker, queries joined complaint and service rows and rebuilds the grid.
' Printing empties a staging table, copies each grid row and the company fields into it, then
' binds that table to a Crystal report and sends it to the printer. All queries share one
' connection from connectionclass, which is opened only when closed and closed after each command.
Imports System.Data.SqlClient
Public Class Repair_Register
    Dim con As New connectionclass
    Dim dr As New dealerregister
    Private Sub Repair_Register_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Dt As New DataTable
            ' Only the first row is read, so an empty result throws, which the catch handles by
            ' closing the form and showing login.
            Dt = dr.fetchcompany()
            ' The first two columns are joined with nothing between them, so "AB" and "C" give
            ' "ABC".
            txtname.Text = Dt.Rows(0)(0) & "" & Dt.Rows(0)(1)
            txtlicenceno.Text = Dt.Rows(0)(5)
            txtlicence.Text = Dt.Rows(0)(3)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub btnsearch_Click(sender As System.Object, e As System.EventArgs) Handles btnsearch.Click
        Try
            Dim Dt As New DataTable
            ' The picker values are turned into short date strings and then back into Date by the
            ' parameter type, so any time of day is dropped and both bounds are midnight.
            Dt = fetchcomplaint(dtpfrom.Value.ToShortDateString, dtpto.Value.ToShortDateString)

            dgv.Rows.Clear()
            For i = 0 To Dt.Rows.Count - 1
                ' The index is read before Add, so n is the position the added row takes.
                Dim n As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(n).Cells("colslno").Value = i + 1
                ' The column indexes follow the SELECT order: 1 cdate, 2 custname, 3 to 5 company,
                ' model and meslno, 6 receiptno, 7 servicedate, 8 ServiceCharge, 9 totamt and 10
                ' verificationfee.
                dgv.Rows(n).Cells("coldate").Value = Dt.Rows(i)(1)
                dgv.Rows(n).Cells("coluser").Value = Dt.Rows(i)(2)
                dgv.Rows(n).Cells("colrepair").Value = Dt.Rows(i)(3) & "," & " " & Dt.Rows(i)(4) & "," & Dt.Rows(i)(5)
                ' The receipt number and service date share one cell, which printing later sends
                ' as the receipt number.
                dgv.Rows(n).Cells("colissuedate").Value = Dt.Rows(i)(6) & "," & " " & Dt.Rows(i)(7) 'date
                ' A null charge is shown as 0, so the cell holds a number when it is later bound
                ' to a Money parameter.
                If (Dt.Rows(i)(8) Is DBNull.Value) Then
                    dgv.Rows(n).Cells("colamt").Value = 0
                Else
                    dgv.Rows(n).Cells("colamt").Value = Dt.Rows(i)(8)
                End If
                dgv.Rows(n).Cells("coltotal").Value = Dt.Rows(i)(9)
                If (Dt.Rows(i)(10) Is DBNull.Value) Then
                    dgv.Rows(n).Cells("colveri_amt").Value = 0
                Else
                    dgv.Rows(n).Cells("colveri_amt").Value = Dt.Rows(i)(10)
                End If

                ' The return date column is filled with the service date.
                dgv.Rows(n).Cells("colreturndate").Value = Dt.Rows(i)(7)
            Next
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    Function fetchcomplaint(ByVal fdate As Date, ByVal tdate As Date) As DataTable
        ' A row is kept only when the complaint and service records share cno, both status flags
        ' are 0, and completed is 'Yes'.
        Dim DJ As New SqlDataAdapter("Select c.cno,c.cdate,c.custname,c.company,c.model,c.meslno,s.receiptno,s.servicedate,s.ServiceCharge,s.totamt,s.verificationfee from complaint_records c, SERVICE_DETAILS s where c.cno=s.cno and c.status=0 and s.status=0 and c.cdate between @fdate and @tdate and completed='Yes'", con.sqlcon)
        DJ.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 50).Value = fdate
        DJ.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 50).Value = tdate
        Dim Dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        DJ.Fill(Dt)
        con.sqlcon.Close()
        Return Dt
    End Function
    Private Sub dtpfrom_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpfrom.ValueChanged
        Try
            ' Rerunning the search here catches errors that the search's own SqlException handler
            ' lets through.
            btnsearch_Click(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub dtpto_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpto.ValueChanged
        Try
            btnsearch_Click(sender, e)
        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
    End Sub
    Private Sub btnprint_Click(sender As System.Object, e As System.EventArgs) Handles btnprint.Click
        Try

            ' Emptying the staging table first means the report shows only the rows from this
            ' print.
            Dim dj As New SqlCommand("truncate table Repair_Reg_print", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            dj.ExecuteNonQuery()
            con.sqlcon.Close()
            Dim m As Integer
            ' The bound Count - 2 leaves out the grid's last row.
            For i = 0 To dgv.Rows.Count - 2
                Dim st As New SqlCommand("INSERT INTO Repair_Reg_print (slno, name, licenceno, date_licence, custname, item, receiptno, servicecharge, veri_amt, total, retdate, r_date) VALUES (@slno, @name, @licenceno, @date_licence, @custname, @item, @receiptno, @servicecharge, @veri_amt, @total, @retdate, @r_date)", con.sqlcon)
                st.Parameters.Add("@slno", SqlDbType.BigInt, 50).Value = dgv.Rows(i).Cells("colslno").Value
                st.Parameters.Add("@name", SqlDbType.VarChar, 1000).Value = txtname.Text.Trim
                st.Parameters.Add("@licenceno", SqlDbType.VarChar, 500).Value = txtlicenceno.Text.Trim
                st.Parameters.Add("@date_licence", SqlDbType.VarChar, 500).Value = txtlicence.Text.Trim
                st.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = dgv.Rows(i).Cells("coluser").Value
                st.Parameters.Add("@item", SqlDbType.VarChar, 500).Value = dgv.Rows(i).Cells("colrepair").Value
                st.Parameters.Add("@receiptno", SqlDbType.VarChar, 500).Value = dgv.Rows(i).Cells("colissuedate").Value
                st.Parameters.Add("@servicecharge", SqlDbType.Money, 50).Value = dgv.Rows(i).Cells("colamt").Value
                st.Parameters.Add("@veri_amt", SqlDbType.Money, 50).Value = dgv.Rows(i).Cells("colveri_amt").Value
                st.Parameters.Add("@total", SqlDbType.Money, 50).Value = dgv.Rows(i).Cells("coltotal").Value
                st.Parameters.Add("@retdate", SqlDbType.DateTime, 50).Value = dgv.Rows(i).Cells("colreturndate").Value
                st.Parameters.Add("@r_date", SqlDbType.DateTime, 50).Value = dgv.Rows(i).Cells("coldate").Value
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                ' m holds only the count from the last insert, so an empty grid leaves it at 0 and
                ' nothing is printed.
                m = st.ExecuteNonQuery
                con.sqlcon.Close()
            Next
            If (m > 0) Then


                repairerprint()

            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try


    End Sub
    Sub repairerprint()
        Dim Dtab As New DataTable
        Dim odata As SqlDataAdapter
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim query As String

        odata = New SqlDataAdapter
        query = "select * from Repair_Reg_print"
        odata = New SqlDataAdapter(query, con.sqlcon)
        Dtab = New DataTable
        ' The adapter opens and closes the connection itself when it is closed.
        odata.Fill(Dtab)
        report = New repairer_reg_report
        ' The staging rows are bound to the report's first table only.
        report.Database.Tables(0).SetDataSource(Dtab)
        ' Prints one copy, uncollated, of all pages.
        report.PrintToPrinter(1, False, 0, 0)


    End Sub
End Class
