Imports System.Data.SqlClient
Partial Public Class StampingRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This validates the form, then saves the master row, the machine rows, the expense entries
    ''' and the cash movements in a single transaction. Any failure rolls all of them back.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The add-rights check comes before everything else, so a user without the right gets no
        ' validation, no machine ID base and no database work from this handler.
        If Not User.Right_To_Add_Trn Then
            MsgBox("You Have No Right To Add Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The base keeps the form "M" plus digits. Later the "M" is stripped with Remove(0, 1) and
        ' the rest is used as a number when IDs for new grid rows are built.
        lblMachineID.Text = "M" & GenerateMachineID()


        ' Validation follows the form's field order and stops at the first failure, focusing that
        ' control so the user can correct it. Nothing has been written to the database at this
        ' point.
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
        ' Conveyance and total are checked with IsNumeric because CDbl is applied to both later,
        ' inside the transaction. Text that fails there would throw and end in the Catch rollback.
        If Not IsNumeric(txtConveyance.Text.Trim) Then
            MsgBox("Please enter Coneyance fee", MsgBoxStyle.Information, Title:="conveyance")
            txtConveyance.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtTotal.Text.Trim) Then
            MsgBox("Please enter Total", MsgBoxStyle.Information, Title:="total")
            txtTotal.Focus()
            Exit Sub
        End If
        ' The grid keeps a trailing blank entry row, so counts elsewhere use Rows.Count - 1. An
        ' empty third cell in the first row therefore means no machine has been added.
        If dgv.Rows(0).Cells(2).Value = "" Then
            MsgBox("Please Add a mechine for request !", MsgBoxStyle.Information, Title:="Add Mechine")
            cboCompany.Focus()
            Exit Sub
        End If
        ' Company details are read outside the transaction. Their first row supplies the company
        ' name, address and registration values copied onto every machine row below.
        Dim dt As DataTable
        dt = New DataTable
        dt = co.fetchcompanydetails()
        If dt.Rows.Count = 0 Then
            MsgBox("Company address is not entered", MsgBoxStyle.Information, Title:="No entry")

            Exit Sub
        End If

        ' con1 is opened here and closed again on every exit below: the cash-state rollback, the
        ' negative-cash rollback, success and the Catch.
        Try
            con1.Open()
            trans = con1.BeginTransaction
            Dim res As Integer
            ' If checkcashstate returns 0, changecashstate runs on the same connection and
            ' transaction, so that change is undone too if the submit rolls back.
            res = cash.checkcashstate(com.fetch_company, con1, trans)
            If res = 0 Then
                cash.changecashstate(com.fetch_company, con1, trans)
            End If
            Dim rsult As Integer
            ' Dealer maps to "D" and everything else to "M". loadreqid filters by the same code,
            ' so the two mappings must stay in step.
            rsult = insertstampingRequestMaster(dgv.Rows.Count - 1, cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dtpReqDate.Value.ToShortDateString, IIf(TrnType = "Dealer", "D", "M"), con1, trans)
            Dim res1 As Integer
            ' rsult is the affected-row count of the master insert. Machine rows are written only
            ' when it is positive, but the expense and cash steps after the loop run either way.
            If rsult > 0 Then
                ' The loop stops at Count - 2 so the trailing blank entry row is never inserted.
                For i = 0 To dgv.Rows.Count - 2
                    ' An empty colMachineID marks a machine added in this session; a filled one
                    ' came from an existing record.
                    If dgv.Rows(i).Cells("colMachineID").Value = "" Then

                        ' A new machine's ID is the base number plus the row index plus one, so
                        ' rows that already have an ID still use up a number. For example, with
                        ' lblMachineID "M40", row 0 gets M41 and row 2 gets M43. The company
                        ' columns are read by position and must match the column order from
                        ' fetchcompanydetails.
                        res1 = insertstampingRequest(CStr(dt.Rows(0).Item(0)), 1, dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value, Val(dgv.Rows(i).Cells("colFee").Value), cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dgv.Rows(i).Cells("colMin").Value, dgv.Rows(i).Cells("colMax").Value, dgv.Rows(i).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, "-", dtpReqDate.Value.ToShortDateString, CStr(dt.Rows(0).Item(11)), CStr(dt.Rows(0).Item(12)), CStr(dt.Rows(0).Item(1)), CStr(dt.Rows(0).Item(10)), CStr(dt.Rows(0).Item(10)), CStr(dgv.Rows(i).Cells("colClass").Value), dgv.Rows(i).Cells("colCAmt").Value, dgv.Rows(i).Cells("colCustID").Value, IIf(Trim(dgv.Rows(i).Cells("colRange").Value) = "", " ", Trim(dgv.Rows(i).Cells("colRange").Value)), dgv.Rows(i).Cells("colpno").Value, "M" & Val(lblMachineID.Text.Remove(0, 1) + i + 1), con1, trans)
                        ' UpdateMachineID is called once per new machine row, after that row's
                        ' insert.
                        UpdateMachineID()
                    Else
                        ' A row that already has a machine ID keeps it, so the machine's
                        ' identifier does not change when it is saved again.
                        res1 = insertstampingRequest(CStr(dt.Rows(0).Item(0)), 1, dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value, Val(dgv.Rows(i).Cells("colFee").Value), cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dgv.Rows(i).Cells("colMin").Value, dgv.Rows(i).Cells("colMax").Value, dgv.Rows(i).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, "-", dtpReqDate.Value.ToShortDateString, CStr(dt.Rows(0).Item(11)), CStr(dt.Rows(0).Item(12)), CStr(dt.Rows(0).Item(1)), CStr(dt.Rows(0).Item(10)), CStr(dt.Rows(0).Item(10)), CStr(dgv.Rows(i).Cells("colClass").Value), dgv.Rows(i).Cells("colCAmt").Value, dgv.Rows(i).Cells("colCustID").Value, IIf(Trim(dgv.Rows(i).Cells("colRange").Value) = "", " ", Trim(dgv.Rows(i).Cells("colRange").Value)), dgv.Rows(i).Cells("colpno").Value, dgv.Rows(i).Cells("colMachineID").Value, con1, trans)
                    End If


                Next
            End If
            ' The conveyance is booked as a debit under the request ID, and the collection as a
            ' credit under the same ID prefixed with "C". Both expense IDs are generated inside
            ' the transaction.
            res1 = oe.insertotherexpenseswithidduplicate(lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, CDbl(txtConveyance.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping Conveyance fee by cash", "Debit", "Stamping Request", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            ' res1 is overwritten here, so only this credit entry's result decides whether the
            ' cash steps run. A non-numeric collection total makes CDbl throw, which leads to the
            ' Catch rollback.
            res1 = oe.insertotherexpenseswithidduplicate("C" & lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, CDbl(txtTotcollection.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping fee Collected by cash", "Credit", "Stamping Request", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            If res1 > 0 Then
                Dim cashstate As Integer
                ' The cash status is read on the same connection and transaction as the writes
                ' above, before any cash-in-hand amount changes.
                cashstate = cash.cashstatuscheck(com.fetch_company, con1, trans)
                ' A zero status rolls back the master row, the machine rows and both expense rows
                ' written so far. The whole request must then be entered again after the
                ' cash-in-hand entry.
                If cashstate = 0 Then
                    trans.Rollback()
                    con1.Close()
                    MsgBox("please do the cashinhand entry", MsgBoxStyle.Information, "cash in hand entry")

                    Exit Sub
                End If
                ' The total leaves cash under the request ID with suffix "C", and the collection
                ' comes in under suffix "D". This lets each movement be traced back to the
                ' request.
                cash.subtractcashinhand(com.fetch_company, txtTotal.Text, con1, trans)
                ' A new cash transaction ID is generated for each movement, just before its row is
                ' written. The two amount arguments are mirrored: 0 and the total here, then the
                ' collection and 0 for the collection row.
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, 0, txtTotal.Text.Trim, lblid.Text.Trim.ToUpper & "C", txtlmo.Text.Trim.ToUpper & "-Stamping Request", txtfyear.Text.Trim, con1, trans)

                ' The collection goes back into cash in hand in the same transaction.
                ' CheckNegativeCash below therefore sees the net effect of both movements.
                cash.addcashinhand(com.fetch_company, txtTotcollection.Text, con1, trans)
                cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, txtTotcollection.Text.Trim, 0, lblid.Text.Trim.ToUpper & "D", txtlmo.Text.Trim.ToUpper & "-Stamping Request Collection", txtfyear.Text.Trim, con1, trans)

                ' This check runs after both cash movements, so the collection has already been
                ' added back. A negative result rolls back everything in this submit, including
                ' the master row, the machine rows and the expense rows.
                If cash.CheckNegativeCash(com.fetch_company, CDbl(txtTotal.Text), con1, trans) < 0 Then
                    trans.Rollback()
                    con1.Close()
                    MsgBox("Negative Cash Balance", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' MsgBox blocks until it is dismissed, so the commit and close run only after the
                ' user closes this message.
                MsgBox("Successfully submitted the Request")
                trans.Commit()
                con1.Close()

                ' Once committed, the form is locked so the same request cannot be saved again.
                ' Only printing stays available.
                btnSubmit.Enabled = False
                cbopanchayath.Enabled = False
                btnAdd.Enabled = False
                btnPrint.Enabled = True
                btnPrint.Focus()
                DisableEditing()

            End If

        Catch ex As Exception
            ' Any exception from the steps above lands here. The rollback undoes every statement
            ' sent under trans, including the cash-state change made at the start.
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message & " Failed...!")
        End Try



    End Sub
    ''' <summary>
    ''' Writes one machine row for the current request. Besides its arguments it reads lblid,
    ''' txtConveyance and txtTotal directly, so it must run while the form still shows the request
    ''' being saved. It returns the affected-row count.
    ''' </summary>
    Function insertstampingRequest(ByVal companyname As String, ByVal qty As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fees As Double, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal atsite As String, ByVal wmmlno As String, ByVal reqdate As Date, ByVal wmdlno As String, ByVal wmrlno As String, ByVal address As String, ByVal tin As String, ByVal cst As String, ByVal class1 As String, ByVal collectionAmt As Double, ByVal CustId As String, ByVal Range As String, ByVal pno As String, ByVal MachineID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer


        ' Columns and values are paired through named parameters. The make column takes the
        ' company argument, which is the grid's colCompany value, while companyname takes the
        ' first company-details column.
        Dim cmd_slno As New SqlCommand("INSERT INTO stampingrequest(companyname, address, cst, reqdate, wmmlno, wmdlno, wmrlno, atsite, make, model, meslno, minvalue, maxvalue, sensitivity, class, qty, fees,  panchayath, circle, lmo,reqid,conveyance,totalamt,collectionAmt,CustId,range,pno,machine_id)VALUES (@companyname,@address,@cst,@reqdate,@wmmlno,@wmdlno,@wmrlno,@atsite,@make,@model,@meslno,@minvalue,@maxvalue,@sensitivity,@class,@qty,@fees,@panchayath,@circle,@lmo,@reqid,@conveyance,@totalamt,@collectionAmt,@CustId,@range,@pno,@machine_id)", con1, trans)

        cmd_slno.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd_slno.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd_slno.Parameters.Add("@companyname", SqlDbType.VarChar, 300).Value = companyname
        cmd_slno.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd_slno.Parameters.Add("@atsite", SqlDbType.VarChar, 300).Value = atsite
        cmd_slno.Parameters.Add("@make", SqlDbType.VarChar, 300).Value = company
        cmd_slno.Parameters.Add("@class", SqlDbType.VarChar, 300).Value = class1
        cmd_slno.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
        cmd_slno.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
        cmd_slno.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
        cmd_slno.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd_slno.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        ' Each detail row records exactly one machine.
        cmd_slno.Parameters.Add("@qty", SqlDbType.BigInt, 8).Value = 1
        cmd_slno.Parameters.Add("@fees", SqlDbType.Money, 8).Value = fees
        cmd_slno.Parameters.Add("@wmdlno", SqlDbType.VarChar, 300).Value = wmdlno
        cmd_slno.Parameters.Add("@wmmlno", SqlDbType.VarChar, 300).Value = wmmlno
        cmd_slno.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
        cmd_slno.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
        cmd_slno.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
        cmd_slno.Parameters.Add("@wmrlno", SqlDbType.VarChar, 300).Value = wmrlno
        ' The request ID is read straight from lblid rather than passed in, so it is not trimmed
        ' or uppercased here.
        cmd_slno.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = lblid.Text
        ' Callers pass a short-date string, so the stored DateTime carries no time of day.
        cmd_slno.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
        ' The request-level conveyance and total are repeated on every machine row.
        cmd_slno.Parameters.Add("@conveyance", SqlDbType.Money, 12).Value = txtConveyance.Text.Trim
        cmd_slno.Parameters.Add("@totalamt", SqlDbType.Money, 12).Value = txtTotal.Text.Trim
        cmd_slno.Parameters.Add("@collectionAmt", SqlDbType.Money, 12).Value = collectionAmt
        ' A null or empty customer ID is stored as an empty string instead of NULL. The same
        ' applies to pno and machine_id below.
        cmd_slno.Parameters.Add("@CustId", SqlDbType.VarChar, 500).Value = IIf(CustId = Nothing, "", CustId)
        ' Callers pass a single space for a blank range, so this column is never an empty string
        ' when written from this form.
        cmd_slno.Parameters.Add("@range", SqlDbType.VarChar, 500).Value = Range
        cmd_slno.Parameters.Add("@pno", SqlDbType.VarChar, 150).Value = IIf(pno = Nothing, "", pno)
        cmd_slno.Parameters.Add("@machine_id", SqlDbType.VarChar, 150).Value = IIf(MachineID = Nothing, "", MachineID)
        ' ExecuteNonQuery returns 1 when the row is inserted. An exception propagates to the
        ' caller's Catch.
        Return cmd_slno.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Writes the single master row of a request. qty is the number of grid machines, excluding the
    ''' blank entry row. Conveyance, total, collection and spot are read from the form's text boxes,
    ''' and StampForm carries the "D" or "M" code chosen by the caller.
    ''' </summary>
    Function insertstampingRequestMaster(ByVal qty As Integer, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal reqdate As Date, ByVal StampForm As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd_slno As New SqlCommand("INSERT INTO stampingrequestMaster (reqid, reqdate, panchayath, lmo, circle, nooftmachine,conveyance,atsite,totalamt,totalcollection,StampForm)VALUES(@reqid,@reqdate,@panchayath,@lmo,@circle,@nooftmachine,@conveyance,@atsite,@totalamt,@totalcollection,@StampForm)", con1, trans)


        cmd_slno.Parameters.Add("@panchayath", SqlDbType.VarChar, 300).Value = panchayath
        cmd_slno.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
        ' The master's request ID is trimmed and uppercased, and loadreqid later lists requests by
        ' this stored value.
        cmd_slno.Parameters.Add("@reqid", SqlDbType.VarChar, 300).Value = lblid.Text.Trim.ToUpper
        cmd_slno.Parameters.Add("@circle", SqlDbType.VarChar, 300).Value = circle
        cmd_slno.Parameters.Add("@nooftmachine", SqlDbType.BigInt, 8).Value = qty
        cmd_slno.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
        cmd_slno.Parameters.Add("@conveyance", SqlDbType.Money, 40).Value = txtConveyance.Text.Trim
        cmd_slno.Parameters.Add("@totalamt", SqlDbType.Money, 50).Value = txtTotal.Text.Trim
        ' The collection total is passed untrimmed and converted to Money by the parameter.
        cmd_slno.Parameters.Add("@totalcollection", SqlDbType.Money, 50).Value = txtTotcollection.Text
        cmd_slno.Parameters.Add("@atsite", SqlDbType.VarChar, 250).Value = txtAtsite.Text.Trim
        cmd_slno.Parameters.Add("@StampForm", SqlDbType.VarChar, 300).Value = StampForm


        ' Returns the affected-row count, which Submit uses to decide whether to write machine
        ' rows.
        Return cmd_slno.ExecuteNonQuery

    End Function
    ''' <summary>
    ''' The next request ID is "REQ" followed by the highest slno plus one. An empty table gives
    ''' REQ1, and a highest slno of 57 gives REQ58.
    ''' </summary>
    Function fetchreqid() As String
        Dim qur As String
        qur = "select  max(slno) from stampingrequestmaster"
        ' The shared connection is opened only if it is closed, and it is closed again after the
        ' query.
        Dim cmd As New SqlCommand(qur, con.sqlcon())
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        Dim res As Object
        Dim str As String
        ' MAX over an empty table returns NULL, which ExecuteScalar gives back as DBNull.Value;
        ' this is the REQ1 case.
        res = cmd.ExecuteScalar
        If res Is DBNull.Value Then
            str = "REQ" & 1
        Else
            ' res is an Object, so the + 1 is late-bound numeric addition, and & then joins the
            ' result to the prefix.
            str = "REQ" & res + 1
        End If
        con.sqlcon().Close()
        ' As a side effect, lblid is set to the new ID, which Submit, Modify and Print all use as
        ' the request key.
        lblid.Text = str
        Return str


    End Function
    ''' <summary>
    ''' Fills the search combo with the open request IDs of the current form type.
    ''' </summary>
    Sub loadreqid()
        Dim cmd5 As SqlCommand
        Dim rea5 As SqlDataReader
        Dim qur5 As String

        ' status=0 limits the list to open requests of the current form type.
        qur5 = "select  reqid from stampingrequestmaster where status=0 and Stampform='" & IIf(TrnType = "Dealer", "D", "M") & "'"
        cmd5 = New SqlCommand(qur5, con.sqlcon())
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        rea5 = cmd5.ExecuteReader
        con.sqlcon().Close()

        ' The combo is cleared before it is refilled, so repeated calls after a submit or refresh
        ' do not pile up duplicate IDs.
        cbosearchid.Items.Clear()
        While rea5.Read
            cbosearchid.Items.Add(rea5(0))
        End While
        rea5.Close()


    End Sub
    ''' <summary>
    ''' Rebuilds the print table from the saved rows of the request in lblid, then opens the print
    ''' form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dt As New DataTable
        Dim dt1 As DataTable
        Dim dt2 As New DataTable
        dt = co.fetchcompanydetails
        dt1 = New DataTable
        dt2 = sr.fetchpno_print(lblid.Text.Trim)
        ' When only the blank entry row is present, there is nothing to print.
        If dgv.Rows.Count = 1 Then
            Exit Sub
        End If
        Dim i As Integer
        ' The bill table is emptied before each fill, so it only ever holds the rows of the
        ' request being printed.
        Dim cmd2 As New SqlCommand("truncate table stampingRequestBillmaster", con.sqlcon())
        If con.sqlcon().State = ConnectionState.Closed Then
            con.sqlcon().Open()
        End If
        Dim rest2, result As Integer

        rest2 = cmd2.ExecuteNonQuery
        con.sqlcon().Close()
        ' The details are read back from the database by request ID, so the printed rows are the
        ' saved rows, not the grid contents.
        dt1 = sr.fetchrequestdetails(lblid.Text.Trim)
        For j As Integer = 0 To dt1.Rows.Count - 1
            ' Columns 2 and 3 are merged into one text. Equal values give a single value, such as
            ' "5", and different values give "5-30".
            result = insertstampingRequestBillMaster(CStr(dt.Rows(0).Item(0)), CInt(dt1.Rows(j).Item(9)), CStr(dt1.Rows(j).Item(0)), CStr(dt1.Rows(j).Item(1)), IIf(dt1.Rows(j).Item(2) = dt1.Rows(j).Item(3), dt1.Rows(j).Item(2), dt1.Rows(j).Item(2) & "-" & dt1.Rows(j).Item(3)), (dt1.Rows(j).Item(10)), cbopanchayath.Text.Trim, txtCircle.Text.Trim, txtlmo.Text.Trim, CStr(dt1.Rows(j).Item(5)), CStr(dt1.Rows(j).Item(6)), CStr(dt1.Rows(j).Item(7)), txtAtsite.Text.Trim.ToUpper, CStr(dt.Rows(0).Item(19)), dtpReqDate.Value, CStr(dt.Rows(0).Item(11)), CStr(dt.Rows(0).Item(12)), CStr(dt.Rows(0).Item(1)), CStr(dt.Rows(0).Item(9)), CStr(dt.Rows(0).Item(10)), CStr(dt1.Rows(j).Item(8)), CStr(dt.Rows(0).Item(20)), CStr(dt1.Rows(j).Item(12)))
        Next
        ' The print form gets the same TrnType this form uses to choose the "D" or "M" stamp form.
        stamprequestprint.TrnType = TrnType
        stamprequestprint.Show()

        ' Modify and Print are both disabled, and the clear that follows resets the form for a new
        ' request.
        btnModify.Enabled = False
        btnPrint.Enabled = False
        ' Clearing after printing ends work on this request in the form.
        clear()
    End Sub

    ''' <summary>
    ''' These helper instances live for the life of the form and are shared by every handler.
    ''' </summary>
    Dim cash As New cashclass
    ''' <summary>
    ''' com supplies fetch_company for every cash call.
    ''' </summary>
    Dim com As New companyregisteration
    Dim co As New companyregisteration
    Dim oe As New otherexpensesclass
    ''' <summary>
    ''' A single form-level transaction field is reassigned by each BeginTransaction in Submit and
    ''' Modify, and their Catch blocks roll back whichever one is current.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Rights are loaded once at form Load and then checked by Submit and Modify.
    ''' </summary>
    Dim User As New clsUserRights
    Dim fc As New Finantialclass

    Private Sub StampingRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights are set for the user named on the MDI parent before clear runs, and so before any
        ' button can be used.
        User.SetUserRights(master1.lblUser.Text.Trim)
        clear()
    End Sub
    ''' <summary>
    ''' Readies the form for a new request: the next request id, the open requests for search, the
    ''' panchayaths and the companies in stock. Also run after a print and by Refresh.
    ''' </summary>
    Sub clear()
        Dim dtym As New DataTable
        dtym = fc.fetch_fina_year
        ' If no financial-year row exists, the IndexOutOfRangeException is swallowed and txtfyear
        ' keeps its previous text. That text is what the expense and cash entries then record.
        Try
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
        ' The collection amount is reset to 0 rather than emptied.
        txtCollectAmt.Text = 0
        txtSSlno.Clear()
        txtESlno.Clear()
        cboModel.Text = ""
        cbomeSlno.Text = ""
        lblCustID.Text = ""
        ' The machine ID base is cleared here; Submit and Modify generate it again before use.
        lblMachineID.Text = ""
        lblOldMachineID.Text = ""
        dtpReqDate.Value = Date.Today
        ' This is the new-entry state: inputs editable, Submit on, Modify off and Edit hidden.
        EnableEditing()
        btnSubmit.Enabled = True
        btnModify.Enabled = False
        btnEdit.Visible = False
        ' fetchreqid runs before the lists are reloaded, so lblid already holds the next ID when
        ' the form becomes usable.
        fetchreqid()
        loadreqid()
        loadpanchayath(cbopanchayath)
        LoadCompanyfornonstamping()
    End Sub
    ''' <summary>
    ''' Shared, so any form can fill a combo with panchayath names. DBNull entries and repeated
    ''' values are skipped.
    ''' </summary>
    Shared Sub loadpanchayath(ByVal cbo As ComboBox)
        Dim al As ArrayList = New stampingclass().loadpanchayath()
        cbo.Items.Clear()
        For i As Integer = 0 To al.Count - 1
            ' AndAlso skips the Contains check for DBNull items. Contains compares by Equals, so
            ' names differing only in case count as distinct.
            If Not IsDBNull(al(i)) AndAlso Not cbo.Items.Contains(al(i)) Then
                cbo.Items.Add(al(i))
            End If
        Next
    End Sub
    Public Sub LoadCompanyfornonstamping()
        Dim se1 As ArrayList = se.LoadCompanyfornonstamping(TrnType)
        cboCompany.Items.Clear()
        For i As Integer = 0 To se1.Count - 1
            cboCompany.Items.Add(se1.Item(i))
        Next
        Try
            ' On an empty list this assignment throws and the exception is swallowed. Otherwise,
            ' moving from -1 after the Clear to index 0 fires cboCompany_SelectedIndexChanged,
            ' which loads the models.
            cboCompany.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the caller's connection and transaction. Submit's second call therefore runs after
    ''' the first expense row is written in the same transaction.
    ''' </summary>
    Function generate_otherexp_Id(ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As String
        Return oe.generate_otherexp_Id("Stamping Request", con1, trans)
    End Function

    Private Sub cbopanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopanchayath.SelectedIndexChanged
        ' loadlmodetails gives lmo, lmoregion pairs; the first pair fills LMO and circle.
        Dim al As ArrayList = st.loadlmodetails(cbopanchayath.Text)
        ' With fewer than two items, LMO and circle keep whatever they already held.
        If al.Count >= 2 Then
            txtlmo.Text = al(0)
            txtCircle.Text = al(1)
        End If
    End Sub
    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged
        ' Changing the company drops the old model text and list before the models of the new
        ' company are loaded.
        cboModel.Text = ""
        cboModel.Items.Clear()
        Dim al As ArrayList = se.Loadmodelfornonstamping(cboCompany.Text.Trim.ToUpper)
        For i As Integer = 0 To al.Count - 1
            cboModel.Items.Add(al(i))
        Next
    End Sub
    ''' <summary>
    ''' Clears the serial, range and sensitivity fields first, so nothing from the previous model
    ''' survives if a lookup returns nothing.
    ''' </summary>
    Private Sub cboModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.SelectedIndexChanged
        cbomeSlno.Text = ""
        lblmin.Text = ""
        lblmax.Text = ""
        lblsensitive.Text = ""
        cbomeSlno.Items.Clear()
        ' While Submit is enabled the request ID passed is empty. After a submit or during an
        ' edit, the searched request ID is passed together with TrnType.
        Dim al As ArrayList = se.Loadmeslnofornonstamping(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, IIf(btnSubmit.Enabled, "", cbosearchid.Text.Trim), TrnType)
        For i As Integer = 0 To al.Count - 1
            cbomeSlno.Items.Add(al(i))
        Next
        lblmin.Text = se.Fetchminvalue(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        lblmax.Text = se.Fetchmaxvalue(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        lblsensitive.Text = se.Fetchsensitivity(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        ' The first returned row supplies the fee, rounded to two decimals, and the class. A
        ' DBNull fee leaves both fields unchanged.
        Dim dt As DataTable = st.fetchstampcharge(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        If dt.Rows.Count > 0 Then
            If IsDBNull(dt.Rows(0).Item(0)) = False Then
                txtFees.Text = Math.Round(dt.Rows(0).Item(0), 2)
                txtclass.Text = dt.Rows(0).Item(1)
            End If
        End If
    End Sub
    Private Sub cboCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.GotFocus
        ' Reloads the companies only if the list is still empty when the combo gets focus.
        If cboCompany.Items.Count = 0 Then LoadCompanyfornonstamping()
    End Sub
    Private Sub cboModel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModel.GotFocus
        ' The handler is called directly to load the models when the list is empty but a company
        ' is already chosen.
        If cboModel.Items.Count = 0 And cboCompany.Text.Trim <> "" Then cboCompany_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' The serial range panel closes once focus moves on past the serial numbers.
    ''' </summary>
    Private Sub PastSerial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtclass.GotFocus, txtFees.GotFocus, txtCollectAmt.GotFocus, btnAdd.GotFocus
        ExpCtrl.Expanded = False
    End Sub
    ''' <summary>
    ''' Enter moves to the next field of the request and Escape back to the previous one.
    ''' </summary>
    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpReqDate.KeyDown, cbopanchayath.KeyDown, txtAtsite.KeyDown, txtConveyance.KeyDown, cboCompany.KeyDown, cboModel.KeyDown, cbomeSlno.KeyDown, txtclass.KeyDown, txtFees.KeyDown, txtCollectAmt.KeyDown, btnAdd.KeyDown
        ' The array order must match the Handles list and the visual order. Enter on the last
        ' control and Escape on the first do nothing.
        Dim order() As Control = {dtpReqDate, cbopanchayath, txtAtsite, txtConveyance, cboCompany, cboModel, cbomeSlno, txtclass, txtFees, txtCollectAmt, btnAdd}
        Dim n As Integer = Array.IndexOf(order, sender)
        If e.KeyCode = Keys.Enter And n < order.Length - 1 Then
            order(n + 1).Focus()
        ElseIf e.KeyCode = Keys.Escape And n > 0 Then
            order(n - 1).Focus()
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh discards any unsaved grid rows and field values by resetting the whole form.
        clear()
    End Sub
    Private Sub btnDueList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDueList.Click
        ' The due list opens as a child of the main MDI window, placed at the top-left corner.
        stampingremainder.MdiParent = master1
        stampingremainder.Show()
        stampingremainder.Location = New Point(0, 0)
    End Sub
    ''' <summary>
    ''' Opens a searched request for change; Modify then saves it.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Only Modify stays available for saving, because Submit is disabled here.
        EnableEditing()
        btnModify.Enabled = True
        btnEdit.Enabled = False
        btnSubmit.Enabled = False
    End Sub
    ''' <summary>
    ''' Rewrites a searched request in one transaction: the master row, its machine rows, both
    ''' expense entries, and the cash, whose earlier movements (txtmodtot, txtmodcollamt) are
    ''' reversed before the new ones are booked as Submit books them.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        ' Spot and total are not validated here as they are in Submit. A non-numeric total makes
        ' CDbl throw inside the Try, which rolls the whole modification back.
        If Not User.Right_To_Mod_Trn Then
            MsgBox("You Have No Right To Modify Transaction", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A fresh machine ID base is taken for any machines added during the edit.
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
        If dgv.Rows(0).Cells(2).Value = "" Then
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
            ' The master row is updated in place. All machine rows of the request are then deleted
            ' and rewritten from the grid, so rows removed from the grid disappear from the detail
            ' table.
            sr.updatestampingRequestMaster(dgv.Rows.Count - 1, cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dtpReqDate.Value.ToShortDateString, txtAtsite.Text.Trim, CDbl(txtConveyance.Text.Trim), CDbl(txtTotal.Text.Trim), lblid.Text.Trim, con1, trans)
            sr.DeletestampingRequest(lblid.Text.Trim, con1, trans)
            For i = 0 To dgv.Rows.Count - 2
                Dim machineID As String = dgv.Rows(i).Cells("colMachineID").Value
                If machineID = "" Then
                    ' New rows get the same base-plus-index-plus-one ID as in Submit.
                    machineID = "M" & Val(lblMachineID.Text.Remove(0, 1) + i + 1)
                    UpdateMachineID()
                End If
                insertstampingRequest(CStr(dt.Rows(0).Item(0)), 1, dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value, Val(dgv.Rows(i).Cells("colFee").Value), cbopanchayath.Text.Trim.ToUpper, txtCircle.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, dgv.Rows(i).Cells("colMin").Value, dgv.Rows(i).Cells("colMax").Value, dgv.Rows(i).Cells("colSensitivity").Value, txtAtsite.Text.Trim.ToUpper, "-", dtpReqDate.Value.ToShortDateString, CStr(dt.Rows(0).Item(11)), CStr(dt.Rows(0).Item(12)), CStr(dt.Rows(0).Item(1)), CStr(dt.Rows(0).Item(10)), CStr(dt.Rows(0).Item(10)), CStr(dgv.Rows(i).Cells("colClass").Value), dgv.Rows(i).Cells("colCAmt").Value, dgv.Rows(i).Cells("colCustID").Value, IIf(Trim(dgv.Rows(i).Cells("colRange").Value) = "", " ", Trim(dgv.Rows(i).Cells("colRange").Value)), dgv.Rows(i).Cells("colpno").Value, machineID, con1, trans)
            Next
            ' Both expense entries, the debit under the request ID and the credit under the "C"
            ' ID, are deleted before they are reinserted with current values.
            oe.deleteotherexpreport(lblid.Text.Trim, con1, trans)
            oe.deleteotherexpreport("C" & lblid.Text.Trim, con1, trans)
            oe.insertotherexpenseswithidduplicate(lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, CDbl(txtConveyance.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping Conveyance fee by cash", "Debit", "Stamping Request", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            oe.insertotherexpenseswithidduplicate("C" & lblid.Text.Trim, dtpReqDate.Value.ToShortDateString, CDbl(txtTotcollection.Text.Trim), cbopanchayath.Text.Trim.ToUpper & " Stamping fee Collected by cash", "Credit", "Stamping Request", 0, "ca" & generate_otherexp_Id(con1, trans), txtfyear.Text.Trim, con1, trans)
            ' The cash moved when the request was first saved is put back, with its history rows.
            cash.addcashinhand(com.fetch_company, Val(txtmodtot.Text), con1, trans)
            ' The old cash rows are found by the "C" and "D" suffixes that Submit gave them. For
            ' example, an old total of 500 and collection of 600, with a new total of 550 and
            ' collection of 700, nets 500 - 600 - 550 + 700 = +50 in cash.
            cash.deletecashtrans(cash.getcashid(lblid.Text.Trim.ToUpper & "C", con1, trans), con1, trans)
            cash.subtractcashinhand(com.fetch_company, Val(txtmodcollamt.Text), con1, trans)
            cash.deletecashtrans(cash.getcashid(lblid.Text.Trim.ToUpper & "D", con1, trans), con1, trans)
            cash.subtractcashinhand(com.fetch_company, txtTotal.Text, con1, trans)
            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, 0, txtTotal.Text.Trim, lblid.Text.Trim.ToUpper & "C", txtlmo.Text.Trim.ToUpper & "-Stamping Request", txtfyear.Text.Trim, con1, trans)
            cash.addcashinhand(com.fetch_company, txtTotcollection.Text, con1, trans)
            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpReqDate.Value.ToShortDateString, txtTotcollection.Text.Trim, 0, lblid.Text.Trim.ToUpper & "D", txtlmo.Text.Trim.ToUpper & "-Stamping Request Collection", txtfyear.Text.Trim, con1, trans)
            ' Modify does not check the cash status as Submit does; only the negative-balance
            ' check can roll back here.
            If cash.CheckNegativeCash(com.fetch_company, CDbl(txtTotal.Text), con1, trans) < 0 Then
                trans.Rollback()
                con1.Close()
                MsgBox("Negative Cash Balance", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Unlike Submit, the commit happens before the success message is shown.
            trans.Commit()
            con1.Close()
            MsgBox("Successfully Modified the Request")
            ' The stored "previous" amounts now match what was just booked, so a later modify
            ' reverses these values and not the original ones.
            txtmodtot.Text = txtTotal.Text
            txtmodcollamt.Text = txtTotcollection.Text
            DisableEditing()
            ' The request stays loaded and locked, but it can be edited again.
            btnEdit.Enabled = True
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            MsgBox(ex.Message & " Failed...!")
        End Try
    End Sub
End Class
