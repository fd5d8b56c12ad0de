Partial Public Class RvStampingRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same instance serves both btnPrint_Click and Submit/Modify, and in each only the first
    ''' row of the DataTable from fetchcompanydetails is read, by column position.
    ''' </summary>
    Dim co As New companyregisteration
    ''' <summary>
    ''' Its sqlcon connection serves every read on this form and the bill-table writes. Each method
    ''' that uses it opens it only if it is closed and closes it again, so the methods can run one
    ''' after another without sharing an open reader.
    ''' </summary>
    Dim con As New connectionclass
    Dim sr As New stamprequestclass
    ''' <summary>
    ''' A second connection, built from dupconstr, that only Submit and Modify open. All of their
    ''' writes run on it inside one transaction, apart from the shared sqlcon.
    ''' </summary>
    Dim con1 As New SqlClient.SqlConnection(New connectionclass().dupconstr)
    ''' <summary>
    ''' Set by BeginTransaction in Submit or Modify. It is passed on explicitly to every helper that
    ''' writes, so all rows of one save commit or roll back together.
    ''' </summary>
    Dim trans As SqlClient.SqlTransaction

    Friend WithEvents cbopanchayath As System.Windows.Forms.ComboBox
    Friend WithEvents txtlmo As System.Windows.Forms.TextBox
    Friend WithEvents cbomeSlno As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtCircle As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents dtpReqDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblid As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtConveyance As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents cbosearchid As System.Windows.Forms.ComboBox
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents txtAtsite As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotcollection As System.Windows.Forms.TextBox
    Friend WithEvents txtmodtot As System.Windows.Forms.TextBox
    Friend WithEvents txtmodcollamt As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSensitivity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCUstID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMahineID As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Writes one detail row for one machine and returns the affected row count. insertlines calls
    ''' it once per grid row, always with qty 1, on the caller's connection and transaction.
    ''' </summary>
    Public Function insertstampingRequest(ByVal companyname As String, ByVal qty As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fees As Double, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal atsite As String, ByVal wmmlno As String, ByVal reqdate As Date, ByVal wmdlno As String, ByVal wmrlno As String, ByVal address As String, ByVal tin As String, ByVal cst As String, ByVal class1 As String, ByVal collectionAmt As Double, ByVal CustId As String, Range As String, ByVal Machine_ID As String, ByVal con1 As SqlClient.SqlConnection, trans As SqlClient.SqlTransaction) As Integer
        ' Values are bound by parameter name, so the order in which the parameters are added below
        ' does not need to follow the column list.
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO stampingrequest" & _
                                            "(companyname, address, cst, reqdate, wmmlno, wmdlno, wmrlno, atsite, make, model, meslno, minvalue, maxvalue, sensitivity, class, qty, fees,  panchayath, circle, lmo,reqid,conveyance,totalamt,collectionAmt,CustId,range,Machine_ID)" & _
                                            "VALUES " & _
                                            "(@companyname,@address,@cst,@reqdate,@wmmlno,@wmdlno,@wmrlno,@atsite,@make,@model,@meslno,@minvalue,@maxvalue,@sensitivity,@class,@qty,@fees,@panchayath,@circle,@lmo,@reqid,@conveyance,@totalamt,@collectionAmt,@CustId,@range,@Machine_ID)", con1, trans)

        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 300).Value = companyname
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@atsite", SqlDbType.VarChar, 300).Value = atsite
        cmd.Parameters.Add("@make", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 300).Value = class1
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
        cmd.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@qty", SqlDbType.BigInt, 8).Value = qty
        ' The Double fee is stored as Money. insertlines passes Val of the grid cell, so a blank
        ' fee cell arrives here as 0.
        cmd.Parameters.Add("@fees", SqlDbType.Money, 8).Value = fees
        cmd.Parameters.Add("@wmdlno", SqlDbType.VarChar, 300).Value = wmdlno
        cmd.Parameters.Add("@wmmlno", SqlDbType.VarChar, 300).Value = wmmlno
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
        cmd.Parameters.Add("@wmrlno", SqlDbType.VarChar, 300).Value = wmrlno
        ' The request id, conveyance and total come from the form rather than from parameters, so
        ' the form must already show the request being saved.
        cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = lblid.Text
        ' Only the date part is passed, so the stored time of day is midnight.
        cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
        ' Money parameters are given text. A blank or non-numeric box makes ExecuteNonQuery throw
        ' when the value is converted.
        cmd.Parameters.Add("@conveyance", SqlDbType.Money, 12).Value = txtConveyance.Text.Trim
        cmd.Parameters.Add("@totalamt", SqlDbType.Money, 12).Value = txtTotal.Text.Trim
        cmd.Parameters.Add("@collectionAmt", SqlDbType.Money, 12).Value = collectionAmt
        ' In VB, comparing a String with Nothing is also true for "", so a missing customer id is
        ' always stored as an empty string.
        cmd.Parameters.Add("@CustId", SqlDbType.VarChar, 500).Value = IIf(CustId = Nothing, "", CustId)
        cmd.Parameters.Add("@range", SqlDbType.VarChar, 500).Value = Range
        ' The machine id comes from insertlines. There, a grid row without an id is given a
        ' generated "M" number before this call.
        cmd.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = Machine_ID
        Dim i As Integer
        ' Runs on the caller's connection and transaction, so committing or rolling back stays
        ' with the caller.
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Writes the single master row of a request and returns the affected row count. Submit writes
    ''' the machine rows only when this is greater than 0.
    ''' </summary>
    Public Function insertstampingRequestMaster(ByVal qty As Integer, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal reqdate As Date, ByVal StampForm As String, ByVal con1 As SqlClient.SqlConnection, trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO stampingrequestMaster (reqid, reqdate, panchayath, lmo, circle, nooftmachine,conveyance,atsite,totalamt,totalcollection,StampForm)" & _
                                            "VALUES" & _
                                            "(@reqid,@reqdate,@panchayath,@lmo,@circle,@nooftmachine,@conveyance,@atsite,@totalamt,@totalcollection,@StampForm)", con1, trans)
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
        ' Ids from fetchreqid are already uppercase with no spaces, so this matches the untrimmed
        ' id written to the detail rows.
        cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = lblid.Text.Trim.ToUpper
        cmd.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
        ' Submit passes the grid row count minus the blank new-entry row, so three machines in the
        ' grid give 3.
        cmd.Parameters.Add("@nooftmachine", SqlDbType.BigInt, 8).Value = qty
        cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
        cmd.Parameters.Add("@conveyance", SqlDbType.Money, 40).Value = txtConveyance.Text.Trim
        cmd.Parameters.Add("@totalamt", SqlDbType.Money, 50).Value = txtTotal.Text.Trim
        ' The collection total is taken as shown in txtTotcollection, which totalfee fills from
        ' the grid's collection column.
        cmd.Parameters.Add("@totalcollection", SqlDbType.Money, 50).Value = txtTotcollection.Text
        ' The at-site value is trimmed but, unlike in the detail rows, not uppercased.
        cmd.Parameters.Add("@atsite", SqlDbType.VarChar, 250).Value = txtAtsite.Text.Trim
        cmd.Parameters.Add("@StampForm", SqlDbType.VarChar, 300).Value = StampForm
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    ''' <summary>
    ''' Builds the next request id from the highest slno in the master table and returns it.
    ''' </summary>
    Public Function fetchreqid() As String
        Dim sql As String
        sql = "select  max(slno) from stampingrequestmaster"
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(sql, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' ExecuteScalar returns Object, so the result stays Object here and the addition below is
        ' late-bound on whatever numeric type slno has.
        Dim dr As Object
        dr = cmd.ExecuteScalar
        ' An empty master table makes MAX return DBNull, so numbering starts at REQ1.
        If dr Is DBNull.Value Then
            fetchreqid = "REQ" & 1
        Else
            ' + binds tighter than &, so the number is computed before joining: a max slno of 41
            ' gives "REQ42". The id follows slno, not the highest existing reqid text.
            fetchreqid = "REQ" & dr + 1
        End If
        ' The connection is closed again before returning, so later callers find it closed and
        ' open it themselves.
        con.sqlcon.Close()
        ' The new id is also shown in lblid, which the insert methods read as the request id, so
        ' this must run before they do.
        lblid.Text = fetchreqid
    End Function
    ''' <summary>
    ''' Refills the search combo with the ids a user may load through btnSearch.
    ''' </summary>
    Public Sub loadreqid()
        Dim sql As String
        ' Only open requests (status 0) of stamp form 'R' can be looked up.
        sql = "select  reqid from stampingrequestmaster where status=0 and Stampform='R'"
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(sql, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        ' Cleared first so that repeated loads do not duplicate ids.
        cbosearchid.Items.Clear()
        Do While dr.Read = True
            cbosearchid.Items.Add(dr(0))
        Loop
        ' The reader is closed before the connection, and both are closed before the method
        ' returns, so the shared sqlcon is free for the next call.
        dr.Close()
        con.sqlcon.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the bill table from the grid and the form fields, then shows the print form. The
    ''' report reads from that table, not from the saved request rows.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dt As New DataTable
        ' Only the first row is read below, with fixed column positions for the company fields.
        dt = co.fetchcompanydetails
        Dim row As Integer
        ' The grid keeps one blank new-entry row at the end, so a count of 1 means no machines are
        ' loaded and nothing is printed.
        If dgv.Rows.Count = 1 Then
            Exit Sub
        End If


        ' The bill table holds only the request being printed, because the report reads every row
        ' in it. It is emptied here, outside any transaction, before the rows are written again.
        Dim cmdBillTruncate As New SqlClient.SqlCommand("truncate table stampingRequestBillmaster", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim intTruncate As Integer
        intTruncate = cmdBillTruncate.ExecuteNonQuery

        ' The truncate runs on its own, so the old bill rows are gone even if writing the new rows
        ' fails later.
        con.sqlcon.Close()

        ' The loop also visits the blank new-entry row. It is dropped by the serial-number check
        ' below, because it has neither a customer id nor a serial.
        For row = 0 To dgv.Rows.Count - 1
            Dim i As Integer

            ' Rows with a customer id are written as due-list lines with that id as IDNO. Other
            ' rows need a serial number and take IDNO from the company details. The blank
            ' new-entry row has neither, so it is skipped.
            If Trim(dgv.Rows(row).Cells("colCUstID").Value) = "" Then
                If Trim(dgv.Rows(row).Cells("colSlno").Value) <> "" Then
                    stamprequestprint.TrnType = Nothing
                    ' Company details are read by column position, so this list must follow the
                    ' column order returned by fetchcompanydetails.
                    i = insertstampingRequestBillMaster(dt.Rows(0)(0), dgv.Rows(row).Cells("colqty").Value, dgv.Rows(row).Cells("colCompany").Value, dgv.Rows(row).Cells("colModel").Value, dgv.Rows(row).Cells("colSlno").Value, dgv.Rows(row).Cells("colFee").Value, cbopanchayath.Text.Trim, txtCircle.Text.Trim, txtlmo.Text.Trim, dgv.Rows(row).Cells("colMin").Value, dgv.Rows(row).Cells("colMax").Value, dgv.Rows(row).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, dt.Rows(0)(19), dtpReqDate.Value, dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(1), dt.Rows(0)(9), dt.Rows(0)(10), dgv.Rows(row).Cells("colClass").Value, dt.Rows(0)(20))
                End If
            Else
                ' TrnType is set once per written row, so the print form sees the value from the
                ' last row written.
                stamprequestprint.TrnType = "DueList"
                i = insertstampingRequestBillMaster(dt.Rows(0)(0), dgv.Rows(row).Cells("colqty").Value, dgv.Rows(row).Cells("colCompany").Value, dgv.Rows(row).Cells("colModel").Value, dgv.Rows(row).Cells("colSlno").Value, dgv.Rows(row).Cells("colFee").Value, cbopanchayath.Text.Trim, txtCircle.Text.Trim, txtlmo.Text.Trim, dgv.Rows(row).Cells("colMin").Value, dgv.Rows(row).Cells("colMax").Value, dgv.Rows(row).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, dt.Rows(0)(19), dtpReqDate.Value, dt.Rows(0)(11), dt.Rows(0)(12), dt.Rows(0)(1), dt.Rows(0)(9), dt.Rows(0)(10), dgv.Rows(row).Cells("colClass").Value, dgv.Rows(row).Cells("colCUstID").Value)
            End If

        Next
        ' Shown only after every grid row has been written, so the print form finds the full set
        ' of bill rows.
        stamprequestprint.Show()

        btnModify.Enabled = False
        ' After a print, the request cannot be modified or printed again until it is loaded again.
        btnPrint.Enabled = False
        ' clear() then readies a new request with a fresh id. The bill table keeps the printed
        ' rows until the next print truncates it.
        clear()


    End Sub

    ''' <summary>
    ''' Writes one bill row on the shared sqlcon, outside any transaction. Each row is therefore
    ''' committed as soon as it is written, and rows written before a failure stay in the table.
    ''' </summary>
    Public Function insertstampingRequestBillMaster(ByVal companyname As String, ByVal qty As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fees As Double, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal atsite As String, ByVal wmmlno As String, ByVal reqdate As Date, ByVal wmdlno As String, ByVal wmrlno As String, ByVal address As String, ByVal tin As String, ByVal cst As String, ByVal class1 As String, ByVal IDNO As String) As Integer
        Try
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO stampingRequestBillmaster" & _
                                                "(companyname, address, tin, cst, reqdate, wmmlno, wmdlno, wmrlno, atsite, make, model, meslno, minvalue, maxvalue, sensitivity, class, qty, fees,  panchayath, lmo, circle,conveyance,totalamt,IDNO)" & _
                                                " VALUES     (@companyname,@address,@tin,@cst,@reqdate,@wmmlno,@wmdlno,@wmrlno,@atsite,@make,@model,@meslno,@minvalue,@maxvalue,@sensitivity,@class,@qty,@fees,@panchayath,@lmo,@circle,@conveyance,@totalamt,@IDNO)", con.sqlcon)
            cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
            cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
            cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 300).Value = companyname
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
            cmd.Parameters.Add("@atsite", SqlDbType.VarChar, 300).Value = atsite
            cmd.Parameters.Add("@make", SqlDbType.VarChar, 300).Value = company
            cmd.Parameters.Add("@class", SqlDbType.VarChar, 300).Value = class1
            cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
            cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
            cmd.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
            cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
            cmd.Parameters.Add("@qty", SqlDbType.BigInt, 8).Value = qty
            cmd.Parameters.Add("@fees", SqlDbType.Money, 8).Value = fees
            cmd.Parameters.Add("@wmdlno", SqlDbType.VarChar, 300).Value = wmdlno
            cmd.Parameters.Add("@wmmlno", SqlDbType.VarChar, 300).Value = wmmlno
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
            cmd.Parameters.Add("@wmrlno", SqlDbType.VarChar, 300).Value = wmrlno
            cmd.Parameters.Add("@photo", SqlDbType.VarChar, 300).Value = lblid.Text.Trim.ToUpper
            cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
            cmd.Parameters.Add("@conveyance", SqlDbType.Money, 12).Value = txtConveyance.Text.Trim
            cmd.Parameters.Add("@totalamt", SqlDbType.Money, 12).Value = txtTotal.Text.Trim
            ' IDNO is either the grid row's customer id or a value from the company details, as
            ' chosen in btnPrint_Click.
            cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 100).Value = IDNO
            Dim i As Integer
            ' Opened per row and closed again after the insert, so a print of n machines opens and
            ' closes the connection n times.
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            i = cmd.ExecuteNonQuery
            con.sqlcon.Close()

            Return i
        Catch ex As Exception
            ' Rethrows the original exception with its stack, so btnPrint_Click sees exactly what
            ' failed.
            Throw


        End Try

    End Function
    ''' <summary>
    ''' Loads every row of the bill table, binds it to the stampingrequestreport report and sends it
    ''' to the printer.
    ''' </summary>
    Public Sub printstampreq()
        Dim dt As New DataTable
        Dim cr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlClient.SqlDataAdapter
        Dim sql As String
        sql = "select * from stampingRequestBillmaster "
        da = New SqlClient.SqlDataAdapter(sql, con.sqlcon)
        dt = New DataTable
        da.Fill(dt)
        ' The filled DataTable becomes the source of the report's first table, so the printout
        ' holds exactly the rows btnPrint_Click last wrote.
        cr = New stampingrequestreport
        cr.Database.Tables(0).SetDataSource(dt)
        ' Prints one copy of every page of the report.
        cr.PrintToPrinter(1, False, 0, 0)
    End Sub
    ''' <summary>
    ''' Recomputes the grand total and the collection total from the grid, overwriting both text
    ''' boxes. It runs after each Add, each conveyance edit and each Search.
    ''' </summary>
    Public Sub totalfee()
        Dim j As Integer
        Dim totfee As Double = 0
        Dim tTOTAL As Double = 0
        txtTotal.Text = 0
        ' Stops before the last grid row, the blank new-entry row. Val turns blank or non-numeric
        ' cells into 0.
        For j = 0 To dgv.Rows.Count - 2
            totfee += Val(dgv.Rows(j).Cells("colFee").Value)
            tTOTAL += Val(dgv.Rows(j).Cells("colCAmt").Value)
        Next

        ' Collection cells of 100 and 120 give 220 here. The collection total is not added to the
        ' grand total below.
        txtTotcollection.Text = tTOTAL

        ' The grand total is the fees plus conveyance. The collection amounts are totalled
        ' separately: fees 150 and 200 with conveyance 50 give 400.
        txtTotal.Text = totfee + Val(txtConveyance.Text)
    End Sub

    ''' <summary>
    ''' Every change to the conveyance text recalculates the totals. Val reads the leading number,
    ''' so "12a" counts as 12 and text with no leading number counts as 0.
    ''' </summary>
    Private Sub txtConveyance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConveyance.TextChanged
        totalfee()
    End Sub
    ''' <summary>
    ''' Loads a saved request by the id in cbosearchid into the form and the grid, locks the fields,
    ''' and then decides whether Edit may be used.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' Stays 0 unless a loaded detail row carries the changed-cost flag.
        Dim changedCost As Integer
        Dim dtreqmaster As New DataTable
        Dim dtdgv As New DataTable
        If cbosearchid.Text.Trim <> "" Then
            ' Master and detail rows are read by column position, so these indexes must follow the
            ' column order of the fetch methods.
            dtreqmaster = sr.fetchrequestmasterdata(cbosearchid.Text.Trim)
            ' With no master row, only a message is shown and the form keeps its current contents.
            If dtreqmaster.Rows.Count > 0 Then
                lblid.Text = dtreqmaster.Rows(0)(0)
                ' The date is set through Text, so the picker parses the stored value's string
                ' form.
                dtpReqDate.Text = dtreqmaster.Rows(0)(1)
                cbopanchayath.Text = dtreqmaster.Rows(0)(2)
                txtlmo.Text = dtreqmaster.Rows(0)(3)
                txtCircle.Text = dtreqmaster.Rows(0)(4)
                txtConveyance.Text = dtreqmaster.Rows(0)(6)
                txtTotal.Text = dtreqmaster.Rows(0)(7)
                txtAtsite.Text = dtreqmaster.Rows(0)(8)
                txtTotcollection.Text = dtreqmaster.Rows(0)(10)

                ' The mod boxes keep the totals as loaded, separate from the boxes that are
                ' recalculated while editing.
                txtmodcollamt.Text = dtreqmaster.Rows(0)(10)
                txtmodtot.Text = dtreqmaster.Rows(0)(7)
            Else
                MsgBox("Such request Id does not exist")
                Exit Sub
            End If

            Dim i As Integer
            ' The grid is emptied first, so detail row i lands in grid row i when the rows are
            ' added below.
            dgv.Rows.Clear()
            dtdgv = sr.fetchrequestdetailsFIll(cbosearchid.Text.Trim)
            For i = 0 To dtdgv.Rows.Count - 1
                ' Rows.Add inserts above the blank new-entry row, so the added row's index equals
                ' i.
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colCompany").Value = dtdgv.Rows(i)(0)
                dgv.Rows(i).Cells("colModel").Value = dtdgv.Rows(i)(1)
                ' Trimmed so that the serial matches serials typed in btnAdd_Click, which are
                ' trimmed before they are stored.
                dgv.Rows(i).Cells("colSlno").Value = Trim(dtdgv.Rows(i)(2))
                dgv.Rows(i).Cells("colMin").Value = dtdgv.Rows(i)(3)
                dgv.Rows(i).Cells("colMax").Value = dtdgv.Rows(i)(4)
                dgv.Rows(i).Cells("colSensitivity").Value = dtdgv.Rows(i)(5)
                dgv.Rows(i).Cells("colClass").Value = dtdgv.Rows(i)(6)
                dgv.Rows(i).Cells("colqty").Value = dtdgv.Rows(i)(7)
                dgv.Rows(i).Cells("colFee").Value = dtdgv.Rows(i)(8)

                dgv.Rows(i).Cells("colCAmt").Value = dtdgv.Rows(i)(11)
                ' A customer id loaded here makes btnPrint_Click write this row as a due-list
                ' line.
                dgv.Rows(i).Cells("colCustID").Value = dtdgv.Rows(i)(13)
                dgv.Rows(i).Cells("colRange").Value = dtdgv.Rows(i)(14)
                dgv.Rows(i).Cells("colMahineID").Value = dtdgv.Rows(i)(16)

                ' A detail row flagged with a changed cost locks the whole request against
                ' editing, whatever the other rows hold.
                If dtdgv.Rows(i)(12).ToString = "True" Then
                    'changing cost
                    changedCost = 1
                End If
            Next
            ' Totals are recalculated from the loaded rows. The mod boxes still hold the stored
            ' totals that Modify later reverses.
            totalfee()
            ' A loaded request opens read-only. Print stays available, and Edit is offered only if
            ' the checks below pass.
            DisableEditing()
            ' Edit is enabled before the checks, and each check below can turn it off.
            btnEdit.Enabled = True
            btnEdit.Visible = True
            If changedCost = 1 Then
                MsgBox("Can't modify this Request")
                btnEdit.Enabled = False
            End If

        End If


        ' This check also runs when no id was entered, using whatever the grid already holds.
        If btnEdit.Enabled = True Then
            Dim txtSlIFExists As String()
            ReDim txtSlIFExists(1)
            Dim j, k As Integer
            Dim TotalSlno As ArrayList
            ' Every grid row is examined, the blank new-entry row included. Its empty serial
            ' splits into a single part and is passed over.
            For j = 0 To dgv.Rows.Count - 1
                txtSlIFExists = Split(dgv.Rows(j).Cells("colSlno").Value, "-")
                ' A serial without a '-' range is not expanded, and its row is skipped here. The
                ' grid's blank new-entry row also splits to a single part.
                If txtSlIFExists.Length <= 1 Then Continue For
                ' A "from-to" serial is expanded to every number in the range, and each one is
                ' checked, because a single stamped machine blocks editing of the whole request.
                TotalSlno = AddSlNos(txtSlIFExists(0), txtSlIFExists(1))

                For k = 0 To TotalSlno.Count - 1

                    ' The first stamped serial found ends the search. The message names company,
                    ' model and serial, and selecting the row points the user to it.
                    If IsStamped(dgv.Rows(j).Cells("colCompany").Value, dgv.Rows(j).Cells("colModel").Value, TotalSlno(k)) = True Then
                        MsgBox("" & dgv.Rows(j).Cells("colCompany").Value & " - " & dgv.Rows(j).Cells("colModel").Value & " - " & TotalSlno(k) & " Is Stamped, You Can't Modify ", MsgBoxStyle.Critical)
                        dgv.Rows(j).Selected = True
                        Exit Sub

                    End If
                Next

            Next
        End If
        ' The serial box is emptied, and the model-change handler is rerun so that the machine
        ' fields follow the now-empty selection.
        cbomeSlno.Text = ""
        cboModel_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Leaves Print enabled so a loaded request can still be printed while its fields are locked.
    ''' </summary>
    Sub DisableEditing()
        btnModify.Enabled = False
        btnPrint.Enabled = True
        btnSubmit.Enabled = False
        btnAdd.Enabled = False
        dgv.Enabled = False
        cbopanchayath.Enabled = False
        txtAtsite.Enabled = False
        txtConveyance.Enabled = False
    End Sub
    ''' <summary>
    ''' Unlocks the grid and the header fields and turns Print off while they can change.
    ''' DisableEditing turns Print back on. Submit and Modify are left to the callers.
    ''' </summary>
    Sub EnableEditing()
        btnAdd.Enabled = True

        btnPrint.Enabled = False
        dgv.Enabled = True
        cbopanchayath.Enabled = True
        txtAtsite.Enabled = True
        txtConveyance.Enabled = True
    End Sub
    ''' <summary>
    ''' The user-rights object is filled on load and later read by Submit and Modify to allow or
    ''' refuse the action.
    ''' </summary>
    Dim cash As New cashclass
    Dim oe As New otherexpensesclass
    Dim amc As New amcentryclass
    Dim User As New clsUserRights
    Dim fc As New Finantialclass

    ''' <summary>
    ''' Rights are loaded for the user named on master1's label before the form is reset.
    ''' </summary>
    Private Sub RvStampingRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        User.SetUserRights(master1.lblUser.Text.Trim)
        clear()
    End Sub
    ''' <summary>
    ''' Readies the form for a new re-verification request (stamp form "R"), as StampingRequest does.
    ''' </summary>
    Sub clear()
        ' Resets every input, restores the default button states, takes a new request id,
        ' refreshes the search list and reloads the panchayath and company lists.
        Dim dtym As New DataTable
        dtym = fc.fetch_fina_year
        Try
            ' If the year table comes back with no rows, reading row 0 throws
            ' IndexOutOfRangeException, which is swallowed, and txtfyear keeps its previous text.
            txtfyear.Text = dtym.Rows(0).Item(0) & "/" & dtym.Rows(0).Item(1)
        Catch ex As System.IndexOutOfRangeException
        End Try
        dgv.Rows.Clear()
        cbosearchid.Text = ""
        cbopanchayath.Text = ""
        txtlmo.Clear()
        txtCircle.Clear()
        txtAtsite.Text = ""
        txtConveyance.Clear()
        txtTotal.Clear()
        txtTotcollection.Clear()
        txtmodtot.Clear()
        txtmodcollamt.Clear()
        txtclass.Clear()
        txtFees.Clear()
        ' The collected amount defaults to 0 rather than blank, so btnAdd_Click's numeric check
        ' passes when nothing was collected.
        txtCollectAmt.Text = 0
        cboCompany.Text = ""
        cboModel.Text = ""
        cbomeSlno.Text = ""
        lblCustID.Text = ""
        lblMachineID.Text = ""
        lblOldMachineID.Text = ""
        dtpReqDate.Value = Date.Today
        ' Editing is unlocked before Submit is enabled and Modify and Edit are turned off, giving
        ' the state for a new request.
        EnableEditing()
        btnSubmit.Enabled = True
        btnModify.Enabled = False
        btnEdit.Visible = False
        ' Runs after the reset so that lblid ends up holding the next free id, which the insert
        ' methods read.
        fetchreqid()
        loadreqid()
        ' Uses the panchayath loader of the StampingRequest form to fill this form's combo.
        StampingRequest.loadpanchayath(cbopanchayath)
        ' The company names from the autocomplete collection are copied into the combo's item
        ' list, which is cleared first so the names are not repeated.
        Dim companies As AutoCompleteStringCollection = amc.autocompletecompany
        cboCompany.Items.Clear()
        For i As Integer = 0 To companies.Count - 1
            cboCompany.Items.Add(companies(i))
        Next
    End Sub
    ''' <summary>
    ''' Fills LMO and circle from the lookup for the chosen panchayath.
    ''' </summary>
    Private Sub cbopanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopanchayath.SelectedIndexChanged
        Dim al As ArrayList = st.loadlmodetails(cbopanchayath.Text)
        ' Both boxes are filled only when the lookup gives at least two values: the first to LMO,
        ' the second to circle. Otherwise the boxes keep their text.
        If al.Count >= 2 Then
            txtlmo.Text = al(0)
            txtCircle.Text = al(1)
        End If
    End Sub
    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged
        ' The model list is rebuilt for the uppercased company name, replacing the models of the
        ' previous company.
        Dim models As AutoCompleteStringCollection = amc.autocompletemodel(cboCompany.Text.Trim.ToUpper)
        cboModel.Items.Clear()
        For i As Integer = 0 To models.Count - 1
            cboModel.Items.Add(models(i))
        Next
    End Sub
    ''' <summary>
    ''' Forwards to the model's TextChanged handler, so a selection and a typed model share one
    ''' refresh.
    ''' </summary>
    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cboModel_TextChanged(sender, e)
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        clear()
    End Sub
    ''' <summary>
    ''' Opens the due list as an MDI child of master1.
    ''' </summary>
    Private Sub btnDueList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDueList.Click
        stampingremainder.MdiParent = master1
        stampingremainder.Show()
        ' The position is set after Show, placing the child at the top-left of the parent's client
        ' area.
        stampingremainder.Location = New Point(0, 0)
    End Sub
    ''' <summary>
    ''' Adds the machine on the form (usually passed in from the stamping due list) to the request.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The fields are checked in order. The first one that fails gets a message and the focus,
        ' and nothing is added.
        If cboCompany.Text.Trim = "" Then
            MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
            cboCompany.Focus()
        ElseIf cboModel.Text.Trim = "" Then
            MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
            cboModel.Focus()
        ElseIf cbomeSlno.Text.Trim = "" Then
            MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
            cbomeSlno.Focus()
        ElseIf txtclass.Text.Trim = "" Then
            MsgBox("Please enter Class ", MsgBoxStyle.Information, "Class")
            txtclass.Focus()
        ElseIf txtCollectAmt.Text.Trim = "" Or Not IsNumeric(txtCollectAmt.Text) Then
            MsgBox("Please enter collected amount ", MsgBoxStyle.Information, "Class")
            txtCollectAmt.Clear()
            txtCollectAmt.Focus()
        ElseIf txtFees.Text.Trim = "" Or Not IsNumeric(txtFees.Text) Then
            MsgBox("Please enter Fees ", MsgBoxStyle.Information, "Fees")
            txtFees.Clear()
            txtFees.Focus()
        ElseIf st.fetchrequeststatusmodify(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeSlno.Text.Trim.ToUpper, cbosearchid.Text.Trim.ToUpper) = "exist" Then
            MsgBox("The request has been already created for this machine", MsgBoxStyle.Information, "Duplicate Request")
            cboCompany.Focus()
        Else
            For i As Integer = 0 To dgv.Rows.Count - 1
                ' The typed values are uppercased before comparing, matching the uppercased values
                ' btnAdd_Click writes into the grid. A match on company, model and serial stops
                ' the add.
                If cboCompany.Text.Trim.ToUpper = dgv.Rows(i).Cells("colCompany").Value And cboModel.Text.Trim.ToUpper = dgv.Rows(i).Cells("colModel").Value And cbomeSlno.Text.Trim.ToUpper = dgv.Rows(i).Cells("colSlno").Value Then
                    MsgBox("Item already entered ", MsgBoxStyle.Information, "Duplicate Entry")
                    cboCompany.Focus()
                    Exit Sub
                End If
            Next
            ' The new-entry index is taken before Add. Add inserts the row at that position, so n
            ' is the added row.
            Dim n As Integer = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(n).Cells("colCompany").Value = cboCompany.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colModel").Value = cboModel.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colSlno").Value = cbomeSlno.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colMax").Value = lblmax.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colSensitivity").Value = lblsensitive.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colMin").Value = lblmin.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colClass").Value = txtclass.Text.Trim.ToUpper
            dgv.Rows(n).Cells("colFee").Value = txtFees.Text.Trim
            ' Each added machine counts as quantity 1 and is marked as not a series.
            dgv.Rows(n).Cells("colqty").Value = 1
            dgv.Rows(n).Cells("colCAmt").Value = txtCollectAmt.Text.Trim
            dgv.Rows(n).Cells("colIsSeries").Value = "N"
            ' The range is the serial twice: serial "A12" gives "A12-A12".
            dgv.Rows(n).Cells("colRange").Value = cbomeSlno.Text.Trim & "-" & cbomeSlno.Text.Trim
            ' A customer id filled in from the due list travels with the row. In btnPrint_Click
            ' such a row prints as a due-list line.
            dgv.Rows(n).Cells("colCUstID").Value = lblCustID.Text.Trim
            ' A blank machine id here is replaced in insertlines by a generated one when the
            ' request is saved.
            dgv.Rows(n).Cells("colMahineID").Value = FetchMachineID(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeSlno.Text.Trim.ToUpper)
            totalfee()
            txtclass.Clear()
            txtFees.Clear()
            cboCompany.Text = ""
            cboModel.Text = ""
            cbomeSlno.Text = ""
            ' The customer id is cleared, so a machine typed in by hand afterwards is not tagged
            ' with the previous customer.
            lblCustID.Text = ""
            txtCollectAmt.Text = 0
            cboCompany.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves the request as StampingRequest's Submit does: the master row (stamp form "R"), one row
    ''' per machine, the conveyance and collection as other expenses, and the cash movements, all in
    ''' one transaction.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The rights check comes first, before any field is read or any id is computed.
        If Not User.Right_To_Add_Trn Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The machine-id base is set before validation. insertlines adds row offsets to it for
        ' machines that have no id.
        lblMachineID.Text = "M" & GenerateMachineID()
        If cbopanchayath.Text.Trim = "" Then
            MsgBox("Please enter Panchayath", MsgBoxStyle.Information, Title:="Panjayath")
            cbopanchayath.Focus()
            Exit Sub
        End If
        If txtlmo.Text.Trim = "" Then
            MsgBox("Please enter LMO", MsgBoxStyle.Information, Title:="Lmo")
            txtlmo.Focus()
            Exit Sub
        End If
        If txtCircle.Text.Trim = "" Then
            MsgBox("Please enter Circle", MsgBoxStyle.Information, Title:="Circle")
            txtCircle.Focus()
            Exit Sub
        End If
        If txtAtsite.Text.Trim = "" Then
            MsgBox("Please enter Spot", MsgBoxStyle.Information, Title:="spot")
            txtAtsite.Focus()
            Exit Sub
        End If
        ' The conveyance must be numeric because insertexpenses converts it with CDbl and the
        ' insert methods store it as Money.
        If Not IsNumeric(txtConveyance.Text.Trim) Then
            MsgBox("Please enter Coneyance fee", MsgBoxStyle.Information, Title:="conveyance")
            txtConveyance.Focus()
            Exit Sub
        End If
        ' When only the blank new-entry row exists, its company cell is Nothing, which VB treats
        ' as equal to "", so an empty grid is refused.
        If dgv.Rows(0).Cells("colCompany").Value = "" Then
            MsgBox("Please Add a mechine for request !", MsgBoxStyle.Information, Title:="Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        ' The company details must have a row, because insertlines reads row 0 of this table for
        ' the company fields.
        Dim dt As DataTable = co.fetchcompanydetails()
        If dt.Rows.Count = 0 Then
            MsgBox("Company address is not entered", MsgBoxStyle.Information, Title:="No entry")
            Exit Sub
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' If the first cash-state check returns 0, the state is changed inside the same
            ' transaction, before any request row is written.
            If cash.checkcashstate(co.fetch_company, con1, trans) = 0 Then
                cash.changecashstate(co.fetch_company, con1, trans)
            End If
            ' Stamp form "R" marks this as a re-verification request. That value is what loadreqid
            ' filters on when it lists requests for Search.
            Dim res1 As Integer = insertstampingRequestMaster(dgv.Rows.Count - 1, cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dtpReqDate.Value.ToShortDateString, "R", con1, trans)
            If res1 > 0 Then
                insertlines(dt, con1, trans)
            End If
            ' The two expense entries are written next. Their result decides whether the cash
            ' checks, the booking and the commit follow.
            res1 = insertexpenses(con1, trans)
            If res1 > 0 Then
                ' If the second cash-status check returns 0 inside the transaction, everything
                ' written so far is rolled back and the user is asked to make the cash-in-hand
                ' entry.
                If cash.cashstatuscheck(co.fetch_company, con1, trans) = 0 Then
                    trans.Rollback()
                    con1.Close()
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")
                    Exit Sub
                End If
                ' The cash movements are booked before the negative-balance check, so the check
                ' sees the balance after this request.
                bookcash(con1, trans)
                ' A negative result rolls back the whole request, so no rows and no cash movements
                ' are kept.
                If cash.CheckNegativeCash(co.fetch_company, CDbl(txtTotal.Text), con1, trans) < 0 Then
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Negative Cash Balance", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                MsgBox("Successfully submitted the Request")
                trans.Commit()
                con1.Close()
                ' After the commit the form is locked against further change, and only Print is
                ' offered.
                btnSubmit.Enabled = False
                btnAdd.Enabled = False
                btnPrint.Enabled = True
                btnPrint.Focus()
                DisableEditing()
            End If
        Catch ex As Exception
            ' Any exception in the save rolls back the transaction, so no part of the request is
            ' kept.
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message & " Failed...!")
        End Try
    End Sub
    ''' <summary>
    ''' Opens a searched request for change; Modify then saves it.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Unlocks the fields and allows only Modify. Submit stays off so that the loaded request
        ' is not saved a second time as a new one.
        EnableEditing()
        btnModify.Enabled = True
        btnEdit.Enabled = False
        btnSubmit.Enabled = False
    End Sub
    ''' <summary>
    ''' Rewrites a searched request in one transaction, as StampingRequest's Modify does: the master
    ''' row (its stamp form stays), its machine rows, both expense entries, and the cash, whose
    ''' earlier movements (txtmodtot, txtmodcollamt) are reversed before the new ones are booked as
    ''' Submit books them.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If Not User.Right_To_Mod_Trn Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' As in Submit, the machine-id base is renewed for rows that still have no machine id.
        lblMachineID.Text = "M" & GenerateMachineID()
        If cbopanchayath.Text.Trim = "" Then
            MsgBox("Please enter Panchayath", MsgBoxStyle.Information, Title:="Panjayath")
            cbopanchayath.Focus()
            Exit Sub
        End If
        If txtlmo.Text.Trim = "" Then
            MsgBox("Please enter LMO", MsgBoxStyle.Information, Title:="Lmo")
            txtlmo.Focus()
            Exit Sub
        End If
        If txtCircle.Text.Trim = "" Then
            MsgBox("Please enter Circle", MsgBoxStyle.Information, Title:="Circle")
            txtCircle.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtConveyance.Text.Trim) Then
            MsgBox("Please enter Coneyance fee", MsgBoxStyle.Information, Title:="conveyance")
            txtConveyance.Focus()
            Exit Sub
        End If
        ' Same empty-grid check as Submit: a lone blank new-entry row reads as "".
        If dgv.Rows(0).Cells("colCompany").Value = "" Then
            MsgBox("Please Add a mechine for request !", MsgBoxStyle.Information, Title:="Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        Dim dt As DataTable = co.fetchcompanydetails()
        If dt.Rows.Count = 0 Then
            MsgBox("Company address is not entered", MsgBoxStyle.Information, Title:="No entry")
            Exit Sub
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' The master row is updated in place under the same request id, with the header values
            ' and the recomputed totals.
            sr.updatestampingRequestMaster(dgv.Rows.Count - 1, cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dtpReqDate.Value.ToShortDateString, txtAtsite.Text.Trim, CDbl(txtConveyance.Text.Trim), CDbl(txtTotal.Text.Trim), lblid.Text.Trim, con1, trans)
            ' The machine rows are deleted and then all written again from the grid, so rows
            ' removed from the grid vanish and edited rows replace their old versions.
            sr.DeletestampingRequest(lblid.Text.Trim, con1, trans)
            insertlines(dt, con1, trans)
            ' Both expense entries are removed under the same two keys insertexpenses writes, the
            ' id and "C" plus the id, and are then written again.
            oe.deleteotherexpreport(lblid.Text.Trim, con1, trans)
            oe.deleteotherexpreport("C" & lblid.Text.Trim, con1, trans)
            insertexpenses(con1, trans)
            ' The cash moved when the request was last saved is put back, with its history rows.
            cash.addcashinhand(co.fetch_company, Val(txtmodtot.Text), con1, trans)
            ' The history rows are found through the references bookcash gave them: "C" for the
            ' total paid out and "D" for the collection taken in.
            cash.deletecashtrans(cash.getcashid(lblid.Text.Trim.ToUpper & "C", con1, trans), con1, trans)
            cash.subtractcashinhand(co.fetch_company, Val(txtmodcollamt.Text), con1, trans)
            cash.deletecashtrans(cash.getcashid(lblid.Text.Trim.ToUpper & "D", con1, trans), con1, trans)
            ' The new amounts are booked exactly as in Submit, after the old ones have been
            ' reversed.
            bookcash(con1, trans)
            If cash.CheckNegativeCash(co.fetch_company, CDbl(txtTotal.Text), con1, trans) < 0 Then
                trans.Rollback()
                con1.Close()
                MsgBox("Negative Cash Balance", MsgBoxStyle.Critical)
                Exit Sub
            End If
            trans.Commit()
            con1.Close()
            MsgBox("Successfully Modified the Request")
            ' The mod boxes take the amounts just booked, so a later Modify reverses these. A
            ' request saved at 400 and changed to 450 puts 400 back now and 450 next time.
            txtmodtot.Text = txtTotal.Text
            txtmodcollamt.Text = txtTotcollection.Text
            DisableEditing()
            ' Edit is enabled again so the request can be changed once more without searching it
            ' again.
            btnEdit.Enabled = True
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message & " Failed...!")
        End Try
    End Sub
    ''' <summary>
    ''' Writes one row per machine in the grid; a machine without an id takes the next one.
    ''' </summary>
    Private Sub insertlines(ByVal dt As DataTable, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction)
        ' Stops before the last grid row, the blank new-entry row.
        For i = 0 To dgv.Rows.Count - 2
            Dim machineID As String = dgv.Rows(i).Cells("colMahineID").Value
            ' An empty cell holds Nothing, which VB also treats as equal to "", so both cases get
            ' a generated id.
            If machineID = "" Then
                ' The number after the "M" is added to the row index plus one. With "M57", row 0
                ' gets M58 and row 2 gets M60. UpdateMachineID is called once for each id
                ' generated.
                machineID = "M" & Val(lblMachineID.Text.Remove(0, 1) + i + 1)
                UpdateMachineID()
            End If
            ' Each row is written with quantity 1 and "-" for wmmlno. The company fields come from
            ' row 0 of dt by column position, and fee and collection are read with Val, so blank
            ' cells give 0.
            insertstampingRequest(CStr(dt.Rows(0).Item(0)), 1, dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value, Val(dgv.Rows(i).Cells("colFee").Value), cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dgv.Rows(i).Cells("colMin").Value, dgv.Rows(i).Cells("colMax").Value, dgv.Rows(i).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, "-", dtpReqDate.Value.ToShortDateString, CStr(dt.Rows(0).Item(11)), CStr(dt.Rows(0).Item(12)), CStr(dt.Rows(0).Item(1)), CStr(dt.Rows(0).Item(10)), CStr(dt.Rows(0).Item(10)), CStr(dgv.Rows(i).Cells("colClass").Value), Val(dgv.Rows(i).Cells("colCAmt").Value), dgv.Rows(i).Cells("colCUstID").Value, dgv.Rows(i).Cells("colRange").Value, machineID, con1, trans)
        Next
    End Sub
    ''' <summary>
    ''' The conveyance (Debit) and the collection (Credit) as other expenses; returns the second's result.
    ''' </summary>
    Private Function insertexpenses(ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        ' The conveyance is entered as a Debit under the request id. Each call draws its own "ca"
        ' id inside the transaction.
        oe.insertotherexpenseswithidduplicate(lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, CDbl(txtConveyance.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping Conveyance fee by cash", "Debit", "Stamping Request", 0, "ca" & oe.generate_otherexp_Id("Stamping Request", con1, trans), txtfyear.Text.Trim, con1, trans)
        ' The collection total is entered as a Credit under "C" plus the request id. The caller's
        ' decision rests on this second insert only.
        Return oe.insertotherexpenseswithidduplicate("C" & lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, Val(txtTotcollection.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping fee Collected by cash", "Credit", "Stamping Request", 0, "ca" & oe.generate_otherexp_Id("Stamping Request", con1, trans), txtfyear.Text.Trim, con1, trans)
    End Function
    ''' <summary>
    ''' The total leaves cash in hand and the collection comes in, each with its history row.
    ''' </summary>
    Private Sub bookcash(ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction)
        ' The grand total leaves cash in hand. With a total of 400 and a collection of 350, the
        ' balance falls by 400 here and rises by 350 below, a net change of -50.
        cash.subtractcashinhand(co.fetch_company, txtTotal.Text, con1, trans)
        ' This history row is referenced as the request id plus "C", and Modify finds it by that
        ' reference to delete it.
        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, 0, txtTotal.Text.Trim, lblid.Text.Trim.ToUpper & "C", txtlmo.Text.Trim.ToUpper & "-Stamping Request", txtfyear.Text.Trim, con1, trans)
        cash.addcashinhand(co.fetch_company, Val(txtTotcollection.Text), con1, trans)
        ' This history row is referenced as the request id plus "D", which Modify also uses to
        ' find and delete it before booking again.
        cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, Val(txtTotcollection.Text), 0, lblid.Text.Trim.ToUpper & "D", txtlmo.Text.Trim.ToUpper & "-Stamping Request Collection", txtfyear.Text.Trim, con1, trans)
    End Sub
End Class
