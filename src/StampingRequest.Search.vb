' Searches a stamping request by id, loads its master fields into the text boxes and its detail
' lines into the grid, and recomputes the totals from those rows. It then locks the form for
' viewing and offers Edit, unless a detail row is flagged or, with the numeric option on, any
' serial in a dashed range reports as stamped. The form's boxes and grid are the state every
' routine shares: totalfee reads the grid and the conveyance box, and the save reads the
' conveyance and total boxes it fills. A separate path saves one bill line and prints the whole
' bill table through a report.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class StampingRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection holder for both the save and the print query; the save opens it only when it is
    ''' closed.
    ''' </summary>
    Private con As New connectionclass
    Private sr As New stamprequestclass

    ''' <summary>
    ''' When checked, the search goes on to expand each dashed serial range in the grid and test
    ''' every serial in it.
    ''' </summary>
    Friend WithEvents chkIsNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Grid columns are looked up by their Name strings in the search and in totalfee, so renaming
    ''' a column breaks those lookups at run time.
    ''' </summary>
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
    Friend WithEvents colRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpno As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Saves one instrument line of a request bill and returns the rows inserted. Any exception is
    ''' shown in a message box, and a failed save returns 0, the Integer default.
    ''' </summary>
    Public Function insertstampingRequestBillMaster(ByVal companyname As String, ByVal qty As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal fees As Double, ByVal panchayath As String, ByVal circle As String, ByVal lmo As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal atsite As String, ByVal wmmlno As String, ByVal reqdate As Date, ByVal wmdlno As String, ByVal wmrlno As String, ByVal address As String, ByVal tin As String, ByVal cst As String, ByVal class1 As String, ByVal IDNO As String, ByVal pno As String) As Integer
        Try
            Dim i As Integer
            ' Parameters are bound by name, so the order of the Add calls below does not matter;
            ' @make receives the company argument.
            Dim cmd As New SqlCommand("INSERT INTO stampingRequestBillmaster(companyname, address, tin, cst, reqdate, wmmlno, wmdlno, wmrlno, atsite, make, model, meslno, minvalue, maxvalue, sensitivity, class, qty, fees,  panchayath, lmo, circle,conveyance,totalamt,IDNO,pno) VALUES     (@companyname,@address,@tin,@cst,@reqdate,@wmmlno,@wmdlno,@wmrlno,@atsite,@make,@model,@meslno,@minvalue,@maxvalue,@sensitivity,@class,@qty,@fees,@panchayath,@lmo,@circle,@conveyance,@totalamt,@IDNO,@pno)", con.sqlcon())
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
            ' Min, max and sensitivity are stored in lower case; the other text values go in as
            ' given.
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue.ToLower
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue.ToLower
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens.ToLower
            cmd.Parameters.Add("@wmrlno", SqlDbType.VarChar, 300).Value = wmrlno
            cmd.Parameters.Add("@photo", SqlDbType.VarChar, 300).Value = lblid.Text.Trim.ToUpper
            ' ToShortDateString drops the time part, so only the request's date is saved.
            cmd.Parameters.Add("@reqdate", SqlDbType.DateTime, 300).Value = reqdate.ToShortDateString
            ' A Money parameter given the raw text; an empty or non-numeric box fails at execute
            ' and ends in the reported 0 return.
            cmd.Parameters.Add("@conveyance", SqlDbType.Money, 12).Value = txtConveyance.Text.Trim
            ' Holds whatever totalfee last wrote, fees plus conveyance, and fails at execute the
            ' same way as conveyance.
            cmd.Parameters.Add("@totalamt", SqlDbType.Money, 12).Value = txtTotal.Text.Trim
            cmd.Parameters.Add("@IDNO", SqlDbType.VarChar, 100).Value = IDNO
            cmd.Parameters.Add("@pno", SqlDbType.VarChar, 300).Value = pno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            ' ExecuteNonQuery gives the affected row count, 1 for this single-row INSERT.
            i = cmd.ExecuteNonQuery
            con.sqlcon.Close()
            Return i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Function
    ''' <summary>
    ''' Prints every row of the bill table, not just the current request. The call asks for one
    ''' uncollated copy of every page.
    ''' </summary>
    Public Sub printstampreq()
        Dim DA As SqlDataAdapter
        Dim DT As New DataTable
        Dim reportname As String
        Dim STR As String
        Dim rptdoc As New ReportDocument
        DA = New SqlDataAdapter
        STR = "select * from stampingRequestBillmaster "
        DA = New SqlDataAdapter(STR, con.sqlcon)
        DT = New DataTable

        ' Fill opens the connection itself when it is closed and closes it again afterwards.
        DA.Fill(DT)
        rptdoc = New stampingrequestreport
        ' The filled table becomes the data of the report's first table.
        rptdoc.Database.Tables(0).SetDataSource(DT)
        rptdoc.PrintToPrinter(1, False, 0, 0)
    End Sub
    ''' <summary>
    ''' Sums fees and collection amounts over the grid, stopping one row short of the end to leave
    ''' out the trailing new-row line. Val yields 0 for blank or non-numeric text. Example: fees 100
    ''' and 50 with conveyance "25" give a total of 175, while conveyance leaves the collection
    ''' total unchanged.
    ''' </summary>
    Public Sub totalfee()
        Dim Total As Double = 0.0
        Dim TotalAmount As Double = 0.0
        txtTotal.Text = 0
        For i = 0 To dgv.Rows.Count - 2
            Total = Total + Val(dgv.Rows(i).Cells("colFee").Value)
            TotalAmount = TotalAmount + Val(dgv.Rows(i).Cells("colCAmt").Value)
        Next
        txtTotcollection.Text = CStr(TotalAmount)
        txtTotal.Text = CStr(Total + Val(txtConveyance.Text))
    End Sub
    ''' <summary>
    ''' Fires on every keystroke and also when the search sets the box, so totals track the
    ''' conveyance typed or loaded.
    ''' </summary>
    Private Sub txtConveyance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConveyance.TextChanged
        totalfee()

    End Sub
    ''' <summary>
    ''' An empty search box skips loading and goes straight to the range check and the model
    ''' refresh.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim i, k, m, n, flgrowcheck As Integer
        Dim dtmaster As New DataTable
        Dim dtdetail As New DataTable
        If cbosearchid.Text.Trim <> "" Then
            dtmaster = sr.fetchrequestmasterdata(cbosearchid.Text.Trim)
            If dtmaster.Rows.Count > 0 Then
                ' Master columns are read by position; item 10 feeds both collection boxes and
                ' item 7 both total boxes, while items 5 and 9 go unread.
                Me.lblid.Text = CStr(dtmaster.Rows(0).Item(0))
                dtpReqDate.Text = CStr(dtmaster.Rows(0).Item(1))
                cbopanchayath.Text = CStr(dtmaster.Rows(0).Item(2))
                txtlmo.Text = CStr(dtmaster.Rows(0).Item(3))
                txtCircle.Text = CStr(dtmaster.Rows(0).Item(4))
                ' Setting this text fires TextChanged, so totalfee runs here on the grid rows from
                ' before the reload; the later call corrects the totals.
                txtConveyance.Text = CStr(dtmaster.Rows(0).Item(6))
                txtTotal.Text = CStr(dtmaster.Rows(0).Item(7))
                txtAtsite.Text = CStr(dtmaster.Rows(0).Item(8))
                txtTotcollection.Text = CStr(dtmaster.Rows(0).Item(10))
                txtmodcollamt.Text = CStr(dtmaster.Rows(0).Item(10))
                txtmodtot.Text = CStr(dtmaster.Rows(0).Item(7))
            Else
                MsgBox("Such request Id does not exist")
                Exit Sub
            End If
            ' Cleared before filling so that grid row i lines up with detail row i.
            dgv.Rows.Clear()
            dtdetail = sr.fetchrequestdetailsFIll(cbosearchid.Text.Trim)
            For i = 0 To dtdetail.Rows.Count - 1
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colCompany").Value = dtdetail.Rows(i).Item(0)
                dgv.Rows(i).Cells("colModel").Value = dtdetail.Rows(i).Item(1)
                dgv.Rows(i).Cells("colSlno").Value = dtdetail.Rows(i).Item(2)
                dgv.Rows(i).Cells("colMin").Value = dtdetail.Rows(i).Item(3)
                dgv.Rows(i).Cells("colMax").Value = dtdetail.Rows(i).Item(4)
                dgv.Rows(i).Cells("colSensitivity").Value = dtdetail.Rows(i).Item(5)
                dgv.Rows(i).Cells("colClass").Value = dtdetail.Rows(i).Item(6)
                dgv.Rows(i).Cells("colqty").Value = dtdetail.Rows(i).Item(7)
                dgv.Rows(i).Cells("colFee").Value = dtdetail.Rows(i).Item(8)
                dgv.Rows(i).Cells("colCAmt").Value = dtdetail.Rows(i).Item(11)
                dgv.Rows(i).Cells("colCustID").Value = dtdetail.Rows(i).Item(13)
                dgv.Rows(i).Cells("colRange").Value = dtdetail.Rows(i).Item(14)

                dgv.Rows(i).Cells("ColmachineId").Value = dtdetail.Rows(i).Item(16)
                ' A missing part number shows as "-" rather than an empty cell.
                If IsDBNull(dtdetail.Rows(i).Item(15)) = True Then
                    dgv.Rows(i).Cells("colpno").Value = "-"
                Else
                    dgv.Rows(i).Cells("colpno").Value = dtdetail.Rows(i).Item(15)

                End If

                ' A True boolean prints as "True", so any single flagged line sets the flag; the
                ' flag starts at 0 on every click.
                If dtdetail.Rows(i).Item(12).ToString = "True" Then
                    flgrowcheck = 1

                End If

            Next
            ' Recomputes the totals from the loaded rows, overwriting the stored total put in
            ' txtTotal above, while txtmodtot keeps the stored value.
            totalfee()
            ' The request opens read-only; Edit is offered unless a flagged line turns it off
            ' below.
            DisableEditing()
            btnEdit.Enabled = True
            btnEdit.Visible = True
            If flgrowcheck = 1 Then
                MsgBox("Can't modify this Request")
                btnEdit.Enabled = False
            End If

        End If

        ' Runs even after an empty search, judging by whatever state Edit was left in.
        If btnEdit.Enabled = True And Me.chkIsNumeric.Checked = True Then
            Dim strslno() As String
            Dim arrslno As ArrayList
            ReDim strslno(1)

            ' The trailing new-row line has no serial; its text splits into one part and is
            ' skipped.
            For i = 0 To dgv.Rows.Count - 1
                strslno = Split(CStr(dgv.Rows(i).Cells("colSlno").Value), "-")
                ' A serial without a dash is not checked, and the next row is taken.
                If strslno.Length <= 1 Then
                    Continue For
                Else
                    ' Only the first two parts are used: "100-105" passes 100 and 105, and "1-2-3"
                    ' passes 1 and 2.
                    arrslno = AddSlNos(CLng(strslno(0)), CLng(strslno(1)))
                    For n = 0 To arrslno.Count - 1
                        If IsStamped(CStr(dgv.Rows(i).Cells("colCompany").Value), CStr(dgv.Rows(i).Cells("colModel").Value), CStr(arrslno(n))) = True Then
                            ' The first stamped serial selects its row and leaves, skipping the
                            ' combo reset and model refresh below.
                            MsgBox("" & dgv.Rows(i).Cells("colCompany").Value & " - " & dgv.Rows(i).Cells("colModel").Value & " - " & arrslno(n) & " Is Stamped, You Can't Modify ", MsgBoxStyle.Critical)
                            dgv.Rows(i).Selected = True
                            Exit Sub
                        End If
                    Next
                End If

            Next

        End If
        ' Clears the serial box and runs the model-change handler directly with this click's
        ' sender and args.
        Me.cbomeSlno.Text = ""
        cboModel_SelectedIndexChanged(sender, e)

    End Sub
    ''' <summary>
    ''' Read-only view: printing stays available, while adding, submitting, modifying and editing
    ''' the grid, panchayath, site and conveyance are all off.
    ''' </summary>
    Public Sub DisableEditing()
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
    ''' Reverses DisableEditing for adding and the inputs, but leaves Modify and Submit as they are,
    ''' and turns printing off.
    ''' </summary>
    Public Sub EnableEditing()
        btnAdd.Enabled = True
        btnPrint.Enabled = False
        dgv.Enabled = True
        cbopanchayath.Enabled = True
        txtAtsite.Enabled = True
        txtConveyance.Enabled = True
    End Sub
End Class
