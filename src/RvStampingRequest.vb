Partial Public Class RvStampingRequest
    Inherits System.Windows.Forms.Form

    Dim co As companyregisteration
    Dim con As connectionclass
    Dim sr As stamprequestclass
    Dim con1 As SqlClient.SqlConnection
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

    Public Function insertstampingRequest(ByVal companyname As String, ByVal qty As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fees As Double, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal atsite As String, ByVal wmmlno As String, ByVal reqdate As Date, ByVal wmdlno As String, ByVal wmrlno As String, ByVal address As String, ByVal tin As String, ByVal cst As String, ByVal class1 As String, ByVal collectionAmt As Double, ByVal CustId As String, Range As String, ByVal Machine_ID As String, ByVal con1 As SqlClient.SqlConnection, trans As SqlClient.SqlTransaction) As Integer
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
        cmd.Parameters.Add("@qty", SqlDbType.BigInt, 8).Value = 1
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
        cmd.Parameters.Add("@Machine_ID", SqlDbType.VarChar, 500).Value = Machine_ID
        Dim i As Integer
        ' Runs on the caller's connection and transaction, so committing or rolling back stays
        ' with the caller.
        i = cmd.ExecuteNonQuery
        Return i
    End Function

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
        cmd.Parameters.Add("@nooftmachine", SqlDbType.BigInt, 8).Value = qty
        cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
        cmd.Parameters.Add("@conveyance", SqlDbType.Money, 40).Value = txtConveyance.Text.Trim
        cmd.Parameters.Add("@totalamt", SqlDbType.Money, 50).Value = txtTotal.Text.Trim
        cmd.Parameters.Add("@totalcollection", SqlDbType.Money, 50).Value = txtTotcollection.Text
        cmd.Parameters.Add("@atsite", SqlDbType.VarChar, 250).Value = txtAtsite.Text.Trim
        cmd.Parameters.Add("@StampForm", SqlDbType.VarChar, 300).Value = StampForm
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function

    Public Function fetchreqid() As String
        Dim sql As String
        sql = "select  max(slno) from stampingrequestmaster"
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(sql, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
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
        con.sqlcon.Close()
        ' The new id is also shown in lblid, which the insert methods read as the request id, so
        ' this must run before they do.
        lblid.Text = fetchreqid
    End Function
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
        dr.Close()
        con.sqlcon.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dt As New DataTable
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

        con.sqlcon.Close()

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
        stamprequestprint.Show()

        btnModify.Enabled = False
        ' After a print, the request cannot be modified or printed again until it is loaded again.
        btnPrint.Enabled = False
        clear()


    End Sub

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
            cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 100).Value = IDNO
            Dim i As Integer
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            i = cmd.ExecuteNonQuery
            con.sqlcon.Close()

            Return i
        Catch ex As Exception


        End Try

    End Function
    Public Sub printstampreq()
        Dim dt As New DataTable
        Dim cr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlClient.SqlDataAdapter
        Dim sql As String
        sql = "select * from stampingRequestBillmaster "
        da = New SqlClient.SqlDataAdapter(sql, con.sqlcon)
        dt = New DataTable
        da.Fill(dt)
        cr = New stampingrequestreport
        cr.Database.Tables(0).SetDataSource(dt)
        ' Prints one copy, and only page 1 of the report.
        cr.PrintToPrinter(1, False, 1, 1)
    End Sub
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

        txtTotcollection.Text = tTOTAL

        ' The grand total is the fees plus conveyance. The collection amounts are totalled
        ' separately: fees 150 and 200 with conveyance 50 give 400.
        txtTotal.Text = totfee + Val(txtConveyance.Text)
    End Sub

    Private Sub txtConveyance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        totalfee()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim changedCost As Integer
        Dim dtreqmaster As New DataTable
        Dim dtdgv As New DataTable
        If cbosearchid.Text.Trim <> "" Then
            ' Master and detail rows are read by column position, so these indexes must follow the
            ' column order of the fetch methods.
            dtreqmaster = sr.fetchrequestmasterdata(cbosearchid.Text.Trim)
            If dtreqmaster.Rows.Count > 0 Then
                lblid.Text = dtreqmaster.Rows(0)(0)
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
            dgv.Rows.Clear()
            dtdgv = sr.fetchrequestdetailsFIll(cbosearchid.Text.Trim)
            For i = 0 To dtdgv.Rows.Count - 1
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colCompany").Value = dtdgv.Rows(i)(0)
                dgv.Rows(i).Cells("colModel").Value = dtdgv.Rows(i)(1)
                dgv.Rows(i).Cells("colSlno").Value = Trim(dtdgv.Rows(i)(2))
                dgv.Rows(i).Cells("colMin").Value = dtdgv.Rows(i)(3)
                dgv.Rows(i).Cells("colMax").Value = dtdgv.Rows(i)(4)
                dgv.Rows(i).Cells("colSensitivity").Value = dtdgv.Rows(i)(5)
                dgv.Rows(i).Cells("colClass").Value = dtdgv.Rows(i)(6)
                dgv.Rows(i).Cells("colqty").Value = dtdgv.Rows(i)(7)
                dgv.Rows(i).Cells("colFee").Value = dtdgv.Rows(i)(8)

                dgv.Rows(i).Cells("colCAmt").Value = dtdgv.Rows(i)(11)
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
            totalfee()
            ' A loaded request opens read-only. Print stays available, and Edit is offered only if
            ' the checks below pass.
            DisableEditing()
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
            For j = 0 To dgv.Rows.Count - 1
                txtSlIFExists = Split(dgv.Rows(j).Cells("colSlno").Value, "-")
                ' A serial without a '-' range ends the whole handler here, skipping the remaining
                ' rows and the serial reset below. The grid's blank new-entry row also splits to a
                ' single part.
                If txtSlIFExists.Length <= 1 Then Exit Sub
                ' A "from-to" serial is expanded to every number in the range, and each one is
                ' checked, because a single stamped machine blocks editing of the whole request.
                TotalSlno = AddSlNos(txtSlIFExists(0), txtSlIFExists(1))

                For k = 0 To TotalSlno.Count - 1

                    If IsStamped(dgv.Rows(j).Cells("colCompany").Value, dgv.Rows(j).Cells("colModel").Value, TotalSlno(k)) = True Then
                        MsgBox("" & dgv.Rows(j).Cells("colCompany").Value & " - " & dgv.Rows(j).Cells("colModel").Value & " - " & TotalSlno(k) & " Is Stamped, You Can't Modify ", MsgBoxStyle.Critical)
                        dgv.Rows(j).Selected = True
                        Exit Sub

                    End If
                Next

            Next
        End If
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
    Sub EnableEditing()
        btnAdd.Enabled = True

        btnPrint.Enabled = False
        dgv.Enabled = True
        cbopanchayath.Enabled = True
        txtAtsite.Enabled = True
        txtConveyance.Enabled = True
    End Sub
End Class
