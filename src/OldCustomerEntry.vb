' Enters customers together with their stamped machines, lists the entered machines in a grid, and
' lets a grid row be loaded back into the fields for modify or removal. Submit checks the fields,
' the brand and model, duplicates and the customer ID. It then writes the customer row, the
' stamping rows, the sold flag, the history row and the machine ID counter in one SqlTransaction.
' It commits only when each step in that chain reports affected rows. The form-wide con1 and trans
' fields are shared with the helper methods that take no connection, so those helpers only work
' between BeginTransaction and Commit or Rollback. CustType decides the grid mode: "Service" and
' "Amc" read other tables and turn off entry, while every other value shows stamped, sold
' machines.
Imports System.Data.SqlClient
Partial Public Class OldCustomerEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStampdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents collmo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcircle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpanchayath As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both ID columns show "-" when the database value is null; Submit treats "-" as "no customer
    ''' ID".
    ''' </summary>
    Friend WithEvents colCustID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The only customer entry field that Submit passes on without checking it for emptiness.
    ''' </summary>
    Friend WithEvents txtgst As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

    Private Sub BtnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubmit.Click

        ' The rights check runs before any database call, so a refused user causes no reads or
        ' writes.
        If Not User.Right_To_Add_Mst Then
            MsgBox("You have no right to Add master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The next machine ID is the stored counter plus one with an "M" prefix; for example, a
        ' counter of 41 gives "M42". The counter is only raised later, by UpdateMachineID inside
        ' the transaction. This line runs before the field checks, so the label changes even when
        ' a check below fails.
        lblMachineID.Text = "M" + CStr(GenerateMachineID() + 1)
        ' The ElseIf chain stops at the first failing check, shows its message and focuses that
        ' control, so each click reports only one problem.
        If txtcnamem.Text.Trim = "" Then
            MsgBox("Enter the customer name")
            txtcnamem.Focus()
        ElseIf txtaddress.Text.Trim = "" Then
            MsgBox("Enter the customer Address")
            txtaddress.Focus()
        ElseIf txtplace.Text.Trim = "" Then
            MsgBox("Enter the customer Place")
            txtplace.Focus()
        ElseIf txtphone.Text.Trim = "" Then
            MsgBox("Enter the customer Phone")
            txtphone.Focus()
        ElseIf txttin.Text.Trim = "" Then
            MsgBox("Enter the customer Tin")
            txttin.Focus()
        ElseIf txtcst.Text.Trim = "" Then
            MsgBox("Enter the customer Cst")
            txtcst.Focus()
        ElseIf txtCustID.Text.Trim = "" Then
            MsgBox("Enter the customer ID")
            txtCustID.Focus()
        ElseIf txtCustID.Text.Trim <> "-" And CustIDAlreadyExist() Then
            MsgBox("This Customer ID Already Exist")
            txtCustID.Clear()
            txtCustID.Focus()
        ElseIf cbocompany.Text.Trim = "" Then
            MsgBox("Enter the Machine Brand")
            cbocompany.Focus()

        ElseIf cbomodel.Text.Trim = "" Then
            MsgBox("Enter the Machine Model")
            cbomodel.Focus()

        ElseIf txtslnom.Text.Trim = "" Then
            MsgBox("Enter the Machine Serial no.")
            txtslnom.Focus()
        ElseIf cbopanchayath.Text.Trim = "" Then
            MsgBox("Enter the panchayath")
            cbopanchayath.Focus()
        ElseIf txtlmo.Text.Trim = "" Then
            MsgBox("Enter the Machine lmo")
            txtlmo.Focus()
        ElseIf txtlmoregion.Text.Trim = "" Then
            MsgBox("Enter the Machine Lmoregion")
            txtlmoregion.Focus()
        ElseIf txtcerno.Text.Trim = "" Then
            MsgBox("Enter the Machine certificate no.")
            txtcerno.Focus()

        ElseIf CDate(dtpStampDate.Text.Trim) > Date.Today Then
            MsgBox("The stamping Date can not exceed from current date")
            dtpStampDate.Text = CStr(Date.Today)
            dtpStampDate.Focus()
        Else
            ' The next machine_history number; the history insert below uses it as "OC" plus this
            ' value.
            lblcno.Text = getid()
            Dim result As String
            result = checkmachinedetails(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper)
            ' Only an exact brand and model pair with status 0 in mechine_details passes;
            ' otherwise nothing is written.
            If result = "notexist" Then
                MsgBox("Such Brand or Model does not Exist")
                cbocompany.Focus()


                Exit Sub
            End If
            Dim res As String = cs.check_nameplacecombination(txtcnamem.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim)
            ' The same name and place already on file is only a warning, and answering Yes
            ' continues with the entry.
            If res = "exist" Then

                If MsgBox("This Customer  already exist ! Do you want to  proceed ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' A serial already in the stamping details for this brand and model ends the submit
            ' before the transaction starts.
            If mac.checkduplicateStampRequest(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper) = "exist" Then
                MsgBox("machine with this slno. already Exist in the stamping details..")
                txtslnom.Clear()
                txtslnom.Focus()
                Exit Sub
            End If

            ' Customer ID reconciliation works on the stored ID for this name and place. An empty
            ' result skips it. Values that differ only in case also skip it, so a stored "c7" with
            ' a typed "C7" gives no prompt. Yes rewrites every live row through UpdateCustID,
            ' outside the transaction. No puts the stored ID back in the box.
            Dim dbCustID As String = GetCustID()
            If dbCustID <> "" Then
                If UCase(dbCustID) <> txtCustID.Text.Trim.ToUpper Then
                    Dim userChoice As Boolean = MsgBox("CustID changed... Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
                    If userChoice Then
                        UpdateCustID()
                    Else
                        txtCustID.Text = dbCustID
                    End If
                End If
            End If

            Dim output As Integer
            Dim checklmo As Integer
            Dim lmooutput As Integer
            ' When the check returns 0, a new LMO master row is added before the transaction
            ' starts. The call gets no con1 or trans, so this row does not depend on the commit
            ' below.
            checklmo = se.checklmoexists(cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper)
            If checklmo = 0 Then
                lmooutput = lmo.AddLmo(lmo.NEWLmo(), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, "", "")
            End If
            Dim result1 As String

            ' The customer duplicate check runs before the transaction opens. When it returns
            ' "exist", only the customer_records insert is skipped, and the stamping steps still
            ' run.
            result1 = op.checkduplicatecustomer(cbocompany.Text.Trim, cbomodel.Text.Trim, txtslnom.Text.Trim)
            Try
                ' From here on, every write gets con1 and trans, and the helpers use the form's
                ' trans field. All of these rows are therefore committed or rolled back together.
                con1.Open()
                trans = con1.BeginTransaction
                If result1 <> "exist" Then
                    output = ms.insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtaddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txttin.Text.Trim, txtcst.Text.Trim, cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, CustType, txtaddress.Text.Trim.ToUpper, "0", "-", txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, "0", txtCustID.Text.Trim, lblMachineID.Text, txtgst.Text.Trim, con1, trans)

                End If

                Dim stampingoutput As Integer
                ' The code and capacity lookups read through the same connection and transaction
                ' as the insert, which a connection with an open transaction requires.
                stampingoutput = mac.insertstampingwithcode(mac.getcode(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, con1, trans), cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, mac.fetchcapacity(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, con1, trans), lblMachineID.Text, con1, trans)
                Dim stampingUpdateOutput As Integer = 0
                ' The steps form a chain: each one runs only when the step before it returned a
                ' count above 0. A zero anywhere leaves operydetailsoutput at 0, and the Else
                ' branch below then rolls everything back.
                If stampingoutput > 0 Then
                    stampingUpdateOutput = sc.updatestampingdetails1(cbocompany.Text.Trim, cbomodel.Text.Trim, txtslnom.Text.Trim, CDate(dtpStampDate.Text.Trim), cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcerno.Text.Trim, txtStampingQuarter.Text.Trim, txtCustID.Text.Trim, con1, trans)

                End If
                Dim custoutput As Integer = 0
                If stampingUpdateOutput > 0 Then
                    ' The customer type is "old" only for CustType "Old customer"; every other
                    ' value, "Exel" included, is stored as "new".
                    custoutput = removefromstamping(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, IIf(CustType = "Old customer", "old", "new"))
                End If

                Dim operydetailsoutput As Integer = 0

                If custoutput > 0 Then


                    ' The history code is "OC" plus getid's number; for example, "57" becomes
                    ' "OC57".
                    operydetailsoutput = ch.insertstampingdetails(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, CDate(dtpStampDate.Text), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, txtcerno.Text.Trim, "OC" + lblcno.Text.Trim, lblMachineID.Text, con1, trans)



                    ' The counter increment runs inside the transaction, so a rollback also undoes
                    ' it. Its return value does not decide the commit.
                    UpdateMachineID()
                End If
                If operydetailsoutput > 0 Then


                    ' The commit comes first, and con1 is closed before the follow-up work, which
                    ' uses other connections.
                    trans.Commit()
                    con1.Close()
                    Dim str As String = ""
                    str = con.getconnstr
                    ' AlterTable's copyclick runs only when getconnstr returns a non-empty string.
                    If str <> "" Then
                        My.Forms.AlterTable.copyclick("")
                    End If

                    MsgBox("Inserted the customer details")
                    ' The grid reloads in "load" mode and the fields are emptied, ready for the
                    ' next entry.
                    loadreport("load")
                    clear()

                Else
                    ' A step that affected no rows ends here, with everything undone and no
                    ' message shown.
                    trans.Rollback()
                    con1.Close()
                End If
            Catch ex As Exception
                ' Any exception undoes all uncommitted transactional inserts, and the error is shown
                ' to the user.
                If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                    ' After Commit or Rollback the transaction's Connection becomes Nothing, so
                    ' this test skips a transaction that is already finished.
                    trans.Rollback()
                End If
                con1.Close()
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Maps a month number to a quarter letter: 1–3 gives A, 4–6 gives B, 7–9 gives C, and anything
    ''' above 9 gives D. For example, May (5) gives "B Quarter". Zero or a negative number gives "".
    ''' </summary>
    Public Function StamQuarter(ByVal std As Integer) As String
        Dim Term As String = ""
        If std >= 1 And std <= 3 Then
            Term = "A Quarter"
        ElseIf std > 3 And std <= 6 Then
            Term = "B Quarter"
        ElseIf std > 6 And std <= 9 Then
            Term = "C Quarter"
        ElseIf std > 9 Then
            Term = "D Quarter"
        End If
        Return Term
    End Function
    Private Sub OldCustomerEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In the Service and Amc modes the customer fields are locked and the LMO search is
        ' hidden; rows there can only be selected and modified.
        If CustType = "Service" Then
            loadreport("Service")
            txtcnamem.Enabled = False
            txtaddress.Enabled = False
            txtplace.Enabled = False
            txtcst.Enabled = False
            txttin.Enabled = False
            txtphone.Enabled = False
            lblLmo.Visible = False
            txtsearchlmo.Visible = False
        ElseIf CustType = "Amc" Then
            loadreport("Amc")
            txtcnamem.Enabled = False
            txtaddress.Enabled = False
            txtplace.Enabled = False
            txtcst.Enabled = False
            txttin.Enabled = False
            txtphone.Enabled = False
            lblLmo.Visible = False
            txtsearchlmo.Visible = False
        Else

            loadreport("load")
        End If

        loadpanchayath()
        autocompletecompany()
        autocompletename()
        autocompleteplace()
        btnModify.Enabled = False
        btnRemove.Enabled = False
        BtnSubmit.Enabled = True
        txtcnamem.Focus()
        ' The rights are loaded from the user name shown on master1, and the click handlers check
        ' them later.
        User.SetUserRights(My.Forms.master1.lblUser.Text.Trim)
        ' The defaults 0, 0 and "-" let the Tin, Cst and ID checks in Submit pass unless the user
        ' empties those boxes.
        txtcst.Text = CStr(0)
        txttin.Text = CStr(0)
        txtCustID.Text = "-"

        ' Submit and Remove are turned off in the Service and Amc modes; dgv_CellContentClick and
        ' btnrefresh keep Remove and Submit off in those modes too.
        If CustType = "Service" Then
            btnRemove.Enabled = False
            BtnSubmit.Enabled = False

        ElseIf CustType = "Amc" Then
            btnRemove.Enabled = False
            BtnSubmit.Enabled = False
        End If

    End Sub

    Private Sub dtpStampDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStampDate.Leave
        ' The quarter box is kept in step with the picker both when the picker loses focus and
        ' whenever its value changes.
        txtStampingQuarter.Text = StamQuarter(CInt(dtpStampDate.Value.Month))
    End Sub

    Private Sub dtpStampDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStampDate.ValueChanged
        txtStampingQuarter.Text = StamQuarter(CInt(dtpStampDate.Value.Month))

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from loadreport1. Columns are copied by position 0–12, so the order of
    ''' this code must match the SELECT lists there. Cell 1 gets a 1-based row number; for example,
    ''' the third added row has n = 2 and shows 3.
    ''' </summary>
    Sub loadreport(ByVal opt As String)
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()

            dgv.Rows.Clear()


            dt = loadreport1(opt)
            For i As Integer = 0 To dt.Rows.Count - 1

                ' Rows.Add inserts just above the new-row placeholder, so the added row takes the
                ' placeholder's old index n.
                Dim n As Integer = dgv.NewRowIndex

                dgv.Rows.Add()
                dgv.Rows(n).Cells(1).Value = n + 1

                dgv.Rows(n).Cells("colCompany").Value = dt.Rows(i).Item(0)
                dgv.Rows(n).Cells("colModel").Value = dt.Rows(i).Item(1)
                dgv.Rows(n).Cells("colSlno").Value = dt.Rows(i).Item(2)
                dgv.Rows(n).Cells("colcapacity").Value = dt.Rows(i).Item(3)
                dgv.Rows(n).Cells("colStampdate").Value = dt.Rows(i).Item(4)
                dgv.Rows(n).Cells("colname").Value = dt.Rows(i).Item(5)
                dgv.Rows(n).Cells("colplace").Value = dt.Rows(i).Item(6)
                dgv.Rows(n).Cells("colphone").Value = dt.Rows(i).Item(7)
                dgv.Rows(n).Cells("collmo").Value = dt.Rows(i).Item(8)
                dgv.Rows(n).Cells("colcircle").Value = dt.Rows(i).Item(9)
                dgv.Rows(n).Cells("colpanchayath").Value = dt.Rows(i).Item(10)
                ' A null ID or machine ID is shown as "-". The Service query selects null for
                ' custid, so every Service row starts with "-".
                dgv.Rows(n).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "-", dt.Rows(i).Item(11))
                dgv.Rows(n).Cells("colMachineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "-", dt.Rows(i).Item(12))

                Dim Service As Boolean = CustType = "Service" Or CustType = "Amc"
                If Service Then
                    ' For Service and Amc rows, a missing ID is looked up in stamping_details by
                    ' name and place; when nothing is found it stays "-".
                    If dgv.Rows(n).Cells("colCustID").Value = "-" Then
                        dgv.Rows(n).Cells("colCustID").Value = GetCustIDFromStampingDetails(dgv.Rows(n).Cells("colname").Value, dgv.Rows(n).Cells("colplace").Value)
                    End If

                    ' The Amc query selects '' for capacity, so a blank capacity triggers a lookup
                    ' of the panchayath, LMO, circle, capacity and stamp date from columns 0–4 of
                    ' the first row found.
                    If Trim(dgv.Rows(n).Cells("colcapacity").Value) = "" Then
                        Dim LmoDetails As New DataTable
                        LmoDetails = fetchLmoDetails(dgv.Rows(n).Cells("colCompany").Value, dgv.Rows(n).Cells("colModel").Value, dgv.Rows(n).Cells("colSlno").Value)
                        ' A lookup error is dropped for that row only, so the loop goes on to the
                        ' next machine.
                        Try
                            If LmoDetails.Rows.Count > 0 Then
                                dgv.Rows(n).Cells("colpanchayath").Value = LmoDetails.Rows(0).Item(0)
                                dgv.Rows(n).Cells("collmo").Value = LmoDetails.Rows(0).Item(1)
                                dgv.Rows(n).Cells("colcircle").Value = LmoDetails.Rows(0).Item(2)
                                dgv.Rows(n).Cells("colcapacity").Value = LmoDetails.Rows(0).Item(3)
                                dgv.Rows(n).Cells("colStampdate").Value = LmoDetails.Rows(0).Item(4)
                            End If
                        Catch ex As Exception

                        End Try


                    End If
                End If
            Next

        Catch ex As Exception

            ' Any other error stops the load and is shown; the rows added before it stay in the
            ' grid.
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' con supplies the read connections (dupcon and sqlcon). con1 is a separate connection that
    ''' carries every transactional write. trans is set by each BeginTransaction and read by the
    ''' helpers that take no connection.
    ''' </summary>
    Dim con As New connectionclass
    Dim con1 As New SqlConnection(New connectionclass().dupconstr)
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Where the entry comes from: "Old customer", "New customer", "Service", "Amc" or "Exel". Set by
    ''' the opening form, after Show.
    ''' </summary>
    Public CustType As String
    ''' <summary>
    ''' se and ms are two separate instances of machinesalesentryclass, used for different calls.
    ''' </summary>
    Dim mac As New machinepurchaseentryclass
    Dim lmo As New lmomasterclass
    Dim op As New operations
    Dim se As New machinesalesentryclass
    Dim sc As New stampingclass
    Dim cs As New customersearchingclass
    Dim ch As New customerhistoryclass
    Dim ms As New machinesalesentryclass
    Dim amc As New amcentryclass
    Dim User As New clsUserRights

    ''' <summary>
    ''' The machine ID counter, read outside the transaction; UpdateMachineID moves it inside it.
    ''' </summary>
    Private Function GenerateMachineID() As Integer
        ' IIf evaluates both branches, so the scalar query runs twice when the value is not null.
        ' A NULL value gives 1, so Submit shows "M2". With no row at all, ExecuteScalar returns
        ' Nothing, which is not DBNull, and CInt turns it into 0, giving "M1".
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Dim i = IIf(Not IsDBNull(cmd.ExecuteScalar), cmd.ExecuteScalar, 1)
        Return CInt(i)
    End Function
    Private Function UpdateMachineID() As Integer
        ' There is no WHERE, so every machineid row goes up by one. The command runs on con1 and
        ' trans and so works only after BeginTransaction.
        Dim cmd2 As New SqlCommand("update  machineid set no=no+1 ", con1, trans)
        Return cmd2.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' The next number for the stamping history code ("OC" & n).
    ''' </summary>
    Function getid() As String
        ' Reads max(slno) plus one; for example, 56 gives "57". An empty table gives a NULL max,
        ' which returns "1".
        Dim cmd As New SqlCommand("select max(slno) from machine_history", con.dupcon)
        Dim res As Object = cmd.ExecuteScalar
        cmd.Connection.Close()
        If res Is Nothing OrElse IsDBNull(res) Then
            Return "1"
        End If
        Return CStr(res + 1)
    End Function
    ''' <summary>
    ''' True when the typed customer ID already belongs to another customer (another name or place).
    ''' </summary>
    Function CustIDAlreadyExist() As Boolean
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select name,place from customer_records where custid=@custid and status=0", con.dupcon)
        da.SelectCommand.Parameters.Add("@custid", SqlDbType.VarChar, 50).Value = txtCustID.Text.Trim
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        ' Any live row with this ID but a different name or place makes the ID taken; no rows
        ' means it is free. For example, ID "C5" held by name X at place P is taken when the
        ' fields read X at place Q.
        For i As Integer = 0 To dt.Rows.Count - 1
            If UCase(dt.Rows(i)(0).ToString.Trim) <> txtcnamem.Text.Trim.ToUpper Or UCase(dt.Rows(i)(1).ToString.Trim) <> txtplace.Text.Trim.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' True when the machine as loaded (lblCom, lblModel, lblMeSlno) has a live AMC.
    ''' </summary>
    Function AmcExist() As Boolean
        Return MachineRows("select count(*) from amc_details where company=@company and model=@model and meslno=@meslno and status=0") > 0
    End Function
    ''' <summary>
    ''' True when the machine as loaded has a live service entry.
    ''' </summary>
    Function ServiceExist() As Boolean
        Return MachineRows("select count(*) from servicemaster where machine=@company and model=@model and meslno=@meslno and status=0") > 0
    End Function
    ''' <summary>
    ''' The parameters come from the lbl fields set at grid selection, not from the editable boxes.
    ''' The count therefore refers to the machine as it was loaded, even after the boxes are
    ''' changed.
    ''' </summary>
    Private Function MachineRows(ByVal sql As String) As Integer
        Dim cmd As New SqlCommand(sql, con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = lblCom.Text.Trim
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = lblModel.Text.Trim
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = lblMeSlno.Text.Trim
        Dim n As Integer = cmd.ExecuteScalar
        cmd.Connection.Close()
        Return n
    End Function
    Function checkmachinedetails(ByVal company As String, ByVal model As String) As String
        Dim dt As New DataTable
        Dim msg As String = "notexist"
        ' Reads through con.sqlcon, unlike most checks here, which use dupcon.
        Dim sqlda As New SqlDataAdapter("select company,model from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        sqlda.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        sqlda.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        sqlda.Fill(dt)
        sqlda.SelectCommand.Connection.Close()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The loop compares again ignoring case, and any matching row sets "exist".
            If String.Equals(dt.Rows(i)(0).ToString, company, StringComparison.OrdinalIgnoreCase) And String.Equals(dt.Rows(i)(1).ToString, model, StringComparison.OrdinalIgnoreCase) Then
                msg = "exist"
            End If
        Next
        Return msg
    End Function
    ''' <summary>
    ''' "exist" when another live stock row has the new serial; the machine's own old serial is
    ''' left out.
    ''' </summary>
    Function checkduplicateformodify(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal oldslno As String) As String
        ' Leaving out the old serial means an unchanged serial counts as 0, so it returns
        ' "notexist".
        Dim cmd As New SqlCommand("select count(*) from machine_stock where status=0 and company=@company and model=@model and meslno=@meslno and meslno<>@oldslno", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = slno
        cmd.Parameters.Add("@oldslno", SqlDbType.VarChar, 500).Value = oldslno
        Dim n As Integer = cmd.ExecuteScalar
        cmd.Connection.Close()
        Return IIf(n > 0, "exist", "notexist")
    End Function
    ''' <summary>
    ''' The customer ID stored for the typed name and place, or "" when there is none.
    ''' </summary>
    Function GetCustID() As String
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select custid from customer_records where status=0 and name=@name and place=@place", con.dupcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtcnamem.Text.Trim.ToUpper
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtplace.Text.Trim.ToUpper
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        ' Only the first row's ID is used when several rows share the name and place; a NULL ID or
        ' no rows gives "".
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then
            Return dt.Rows(0)(0)
        End If
        Return ""
    End Function
    Function GetCustIDFromStampingDetails(ByVal name As String, ByVal place As String) As String
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select custid from stamping_details where status=0 and name=@name and place=@place and custid is not null", con.dupcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        ' Returns "-" when nothing is found, the same value the grid uses for "no ID".
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(0)
        End If
        Return "-"
    End Function
    ''' <summary>
    ''' Gives the typed customer ID to every live row of this customer (name and place).
    ''' </summary>
    Sub UpdateCustID()
        ' Both updates run on the read connection with no transaction, so each one takes effect as
        ' soon as it runs, whatever happens to the later Submit steps.
        For Each sql As String In {"update customer_records set custid=@custid where name=@name and place=@place and status=0", "update stamping_details set custid=@custid where name=@name and place=@place and status=0"}
            Dim cmd As New SqlCommand(sql, con.dupcon)
            cmd.Parameters.Add("@custid", SqlDbType.VarChar, 50).Value = txtCustID.Text.Trim
            cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtcnamem.Text.Trim.ToUpper
            cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = txtplace.Text.Trim.ToUpper
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()
        Next
    End Sub
    ''' <summary>
    ''' Carries a changed customer ID (from lblCustID to txtCustID) into the AMC and complaint rows,
    ''' inside the form's transaction.
    ''' </summary>
    Sub UpdateCustIDAmcService()
        ' Rows are matched by the old ID kept in lblCustID at selection, not by name. The commands
        ' run on con1 and trans, so this must be called inside an open transaction.
        For Each sql As String In {"update amc_details set custid=@custid where custid=@oldcustid and status=0", "update complaint_records set custid=@custid where custid=@oldcustid and status=0"}
            Dim cmd As New SqlCommand(sql, con1, trans)
            cmd.Parameters.Add("@custid", SqlDbType.VarChar, 50).Value = txtCustID.Text.Trim
            cmd.Parameters.Add("@oldcustid", SqlDbType.VarChar, 50).Value = lblCustID.Text.Trim
            cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' The con1 and trans parameters hide the form fields of the same names. Only the live customer
    ''' row for this machine, name and place gets the typed ID, and the count of rows changed is
    ''' returned.
    ''' </summary>
    Function updatecustomerCustID(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal name As String, ByVal place As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update customer_records set custid=@custid where company=@company and model=@model and meslno=@meslno and name=@name and place=@place and status=0", con1, trans)
        cmd.Parameters.Add("@custid", SqlDbType.VarChar, 50).Value = txtCustID.Text.Trim
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' machinesalesentryclass.removefromstamping with the customer type passed in: marks the stamped
    ''' machine sold to this customer, inside the form's transaction.
    ''' </summary>
    Function removefromstamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal name As String, ByVal place As String, ByVal phone As String, ByVal custtype As String) As Integer
        ' Setting SOLDstatus=1 together with custtype is what makes the row appear in the "load"
        ' grid. The returned count of 0 when no live stamping row matches makes Submit roll back.
        Dim cmd As New SqlCommand("update stamping_details set SOLDstatus=1,custtype=@custtype,name=@name,place=@place,phone=@phone  where company=@company and model=@model and meslno=@meslno  and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 200).Value = name
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@custtype", SqlDbType.VarChar, 50).Value = custtype
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' The grid rows for the mode: stamped machines entered here ("load"), or the machines under
    ''' service or AMC, whose missing stamping details loadreport fills in.
    ''' </summary>
    Function loadreport1(ByVal opt As String) As DataTable
        ' Each query returns 13 columns in the order loadreport reads them by index. Service
        ' supplies null for custid, and Amc supplies blanks or null for capacity, stamp date, LMO,
        ' circle and panchayath. "load" lists only sold stamping rows of the types old, new and
        ' exel.
        Dim sql As String
        If opt = "Service" Then
            sql = "select machine,model,meslno,capacity,laststampdate,customer,place,phone,lmo,lmocircle,panchayath,null,machine_id from servicemaster where status=0 order by customer"
        ElseIf opt = "Amc" Then
            sql = "select company,model,meslno,'',null,customer,place,phone,'','','',custid,machine_id from amc_details where status=0 order by customer"
        Else
            sql = "select company,model,meslno,capacity,stampdate,name,place,phone,lmo,lmoregion,panchayath,custid,machine_id from stamping_details where status=0 and soldstatus=1 and custtype in ('old','new','exel') order by name"
        End If
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(sql, con.sqlcon)
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Empties the entry fields; tin, cst and customer ID go back to their defaults.
    ''' </summary>
    Sub clear()
        ' The lbl fields are emptied too, so Remove afterwards asks for a selection instead of
        ' acting on the last loaded machine.
        For Each t As TextBox In {txtcnamem, txtaddress, txtplace, txtphone, txtgst, txtslnom, txtlmo, txtlmoregion, txtcerno, txtmodcompany, txtmodmodel, txtmodslno}
            t.Clear()
        Next
        txtcst.Text = CStr(0)
        txttin.Text = CStr(0)
        txtCustID.Text = "-"
        cbocompany.Text = ""
        cbomodel.Text = ""
        cbopanchayath.Text = ""
        dtpStampDate.Value = Date.Today
        txtStampingQuarter.Text = StamQuarter(dtpStampDate.Value.Month)
        lblCom.Text = ""
        lblModel.Text = ""
        lblMeSlno.Text = ""
        lblCustID.Text = ""
        lblMachineID.Text = ""
    End Sub
    Sub loadpanchayath()
        Dim al As ArrayList = sc.loadpanchayath()
        cbopanchayath.Items.Clear()
        For i As Integer = 0 To al.Count - 1
            ' DBNull entries and repeats are skipped, so each panchayath appears once.
            If Not IsDBNull(al(i)) AndAlso Not cbopanchayath.Items.Contains(al(i)) Then
                cbopanchayath.Items.Add(al(i))
            End If
        Next
    End Sub
    Sub autocompletecompany()
        ' The company suggestions are copied into the combo's item list.
        Dim source As AutoCompleteStringCollection = amc.autocompletecompany
        cbocompany.Items.Clear()
        For i = 0 To source.Count - 1
            cbocompany.Items.Add(source.Item(i))
        Next
    End Sub
    Sub autocompletename()
        txtcnamem.AutoCompleteCustomSource = amc.autocompletename
        txtcnamem.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcnamem.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Sub autocompleteplace()
        txtplace.AutoCompleteCustomSource = amc.autocompleteplace
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
    Private Sub cbocompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocompany.SelectedIndexChanged
        ' The model list is rebuilt for the chosen brand whenever the selection changes.
        Dim source As AutoCompleteStringCollection = amc.autocompletemodel(cbocompany.Text.Trim.ToUpper)
        cbomodel.Items.Clear()
        For i = 0 To source.Count - 1
            cbomodel.Items.Add(source.Item(i))
        Next
    End Sub
    ''' <summary>
    ''' The panchayath's LMO and circle are filled in from the LMO master when it knows them.
    ''' </summary>
    Private Sub cbopanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbopanchayath.SelectedIndexChanged, cbopanchayath.Leave
        ' Runs on both selection change and Leave. A result with fewer than two items leaves the
        ' LMO and circle boxes as they are.
        Dim al As ArrayList = sc.loadlmodetails(cbopanchayath.Text)
        If al.Count >= 2 Then
            txtlmo.Text = al(0)
            txtlmoregion.Text = al(1)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next field and Escape back to the previous one.
    ''' </summary>
    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcnamem.KeyDown, txtaddress.KeyDown, txtplace.KeyDown, txtphone.KeyDown, txttin.KeyDown, txtcst.KeyDown, txtCustID.KeyDown, txtgst.KeyDown, cbocompany.KeyDown, cbomodel.KeyDown, txtslnom.KeyDown, dtpStampDate.KeyDown, cbopanchayath.KeyDown, txtlmo.KeyDown, txtlmoregion.KeyDown, txtcerno.KeyDown, BtnSubmit.KeyDown
        Dim order() As Control = {txtcnamem, txtaddress, txtplace, txtphone, txttin, txtcst, txtCustID, txtgst, cbocompany, cbomodel, txtslnom, dtpStampDate, cbopanchayath, txtlmo, txtlmoregion, txtcerno, BtnSubmit}
        ' The sender's place in the order array decides the move. For example, Enter in txtphone
        ' (index 3) focuses txttin. Enter on BtnSubmit, the last entry, and Escape on the first
        ' field do nothing.
        Dim n As Integer = Array.IndexOf(order, sender)
        If e.KeyCode = Keys.Enter And n < order.Length - 1 Then
            order(n + 1).Focus()
        ElseIf e.KeyCode = Keys.Escape And n > 0 Then
            order(n - 1).Focus()
        End If
    End Sub
    ''' <summary>
    ''' Select loads the row's customer and machine for Modify or Remove; the loaded values are kept
    ''' in the lbl and txtmod fields, which Modify matches the old rows by.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        ' Only clicks on the btnselect column of a real row (index 0 or above) load anything.
        If e.RowIndex < 0 OrElse dgv.Columns(e.ColumnIndex).Name <> "btnselect" Then Exit Sub
        Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)
        ' A row with no serial, such as the empty new row, is ignored.
        If IsNothing(row.Cells("colSlno").Value) Then Exit Sub
        txtcnamem.Text = row.Cells("colname").Value.ToString
        txtplace.Text = row.Cells("colplace").Value.ToString
        txtphone.Text = row.Cells("colphone").Value.ToString
        cbocompany.Text = row.Cells("colCompany").Value.ToString
        cbomodel.Text = row.Cells("colModel").Value.ToString
        txtslnom.Text = row.Cells("colSlno").Value.ToString
        cbopanchayath.Text = row.Cells("colpanchayath").Value.ToString
        txtlmo.Text = row.Cells("collmo").Value.ToString
        txtlmoregion.Text = row.Cells("colcircle").Value.ToString
        txtCustID.Text = row.Cells("colCustID").Value.ToString
        ' lblCustID keeps the ID as loaded, so a later change can be matched by its old value.
        lblCustID.Text = txtCustID.Text
        lblMachineID.Text = row.Cells("colMachineID").Value.ToString
        ' The lbl and txtmod copies keep the original brand, model and serial, which MachineRows
        ' and the Modify handler match old rows by.
        lblCom.Text = cbocompany.Text
        lblModel.Text = cbomodel.Text
        lblMeSlno.Text = txtslnom.Text
        txtmodcompany.Text = cbocompany.Text
        txtmodmodel.Text = cbomodel.Text
        txtmodslno.Text = txtslnom.Text
        Dim cust As DataTable = fetchcustomerdetails()
        ' Address, tin and cst come from columns 0–2 of the first customer row; with no row, they
        ' keep their current text.
        If cust.Rows.Count > 0 Then
            txtaddress.Text = cust.Rows(0)(0).ToString
            txttin.Text = cust.Rows(0)(1).ToString
            txtcst.Text = cust.Rows(0)(2).ToString
        End If
        txtcerno.Text = fetchcertificateno()
        ' The stamp date is fetched only when the grid cell has one; otherwise the picker keeps
        ' its previous value.
        If Not IsDBNull(row.Cells("colStampdate").Value) AndAlso Not IsNothing(row.Cells("colStampdate").Value) Then
            dtpStampDate.Value = fetchStampingDate()
        End If
        txtStampingQuarter.Text = StamQuarter(dtpStampDate.Value.Month)
        btnModify.Enabled = True
        ' While a row is loaded, Submit is off, and Remove is on only outside the Service and Amc
        ' modes.
        btnRemove.Enabled = Not (CustType = "Service" Or CustType = "Amc")
        BtnSubmit.Enabled = False
    End Sub
    ''' <summary>
    ''' Keeps the customer and clears the machine fields, so another machine of the same customer
    ''' can be entered and submitted.
    ''' </summary>
    Private Sub btnAddnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddnew.Click
        ' The name, address, place, phone, tin, cst and ID stay as they are, so Submit can add
        ' another machine under the same customer.
        For Each t As TextBox In {txtslnom, txtcerno, txtmodcompany, txtmodmodel, txtmodslno}
            t.Clear()
        Next
        cbocompany.Text = ""
        cbomodel.Text = ""
        lblCom.Text = ""
        lblModel.Text = ""
        lblMeSlno.Text = ""
        lblMachineID.Text = ""
        btnModify.Enabled = False
        btnRemove.Enabled = False
        BtnSubmit.Enabled = True
        cbocompany.Focus()
    End Sub
    ''' <summary>
    ''' Removes the selected machine: its stamping row goes and its customer row is closed, in one
    ''' transaction.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Rights, a loaded machine and a confirmation are all required before the transaction
        ' opens.
        If Not User.Right_To_Del_Mst Then
            MsgBox("You have no right to Delete master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If lblMeSlno.Text.Trim = "" Then
            MsgBox("Select the record to remove")
            Exit Sub
        End If
        If MsgBox("Do you want to remove this machine of the customer?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            con1.Open()
            trans = con1.BeginTransaction
            ' Both changes share con1 and trans, and the commit comes only after both succeed; an
            ' exception rolls both back.
            mac.deletefromstamping(lblCom.Text.Trim.ToUpper, lblModel.Text.Trim.ToUpper, lblMeSlno.Text.Trim.ToUpper, con1, trans)
            ms.updatecustomerrecords(lblCom.Text.Trim.ToUpper, lblModel.Text.Trim.ToUpper, lblMeSlno.Text.Trim.ToUpper, con1, trans)
            trans.Commit()
            con1.Close()
            MsgBox("Removed the customer details")
            ' The refresh clears the fields and reloads the grid for the current mode.
            btnrefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
            trans.Rollback()
            con1.Close()
        End Try
    End Sub
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        ' The grid is reloaded for the form's own mode, and Submit stays off in Service and Amc.
        If CustType = "Service" Or CustType = "Amc" Then
            loadreport(CustType)
            BtnSubmit.Enabled = False
        Else
            loadreport("load")
            BtnSubmit.Enabled = True
        End If
        btnModify.Enabled = False
        btnRemove.Enabled = False
        txtSearchCustName.Clear()
        txtSearchSlno.Clear()
        txtsearchlmo.Clear()
    End Sub
    ''' <summary>
    ''' The three search boxes show only the grid rows whose name, serial or LMO starts with the
    ''' typed text.
    ''' </summary>
    Private Sub Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchCustName.TextChanged, txtSearchSlno.TextChanged, txtsearchlmo.TextChanged
        For Each row As DataGridViewRow In dgv.Rows
            If Not row.IsNewRow Then
                ' Each box becomes a Like pattern with a trailing "*", and a row stays visible
                ' only when all three patterns match. An empty box becomes "*", which matches
                ' anything. For example, "ab" in the name box keeps names starting with "AB".
                ' Appending "" turns an empty cell into "" before the match.
                row.Visible = UCase(row.Cells("colname").Value & "") Like txtSearchCustName.Text.Trim.ToUpper & "*" _
                    And UCase(row.Cells("colSlno").Value & "") Like txtSearchSlno.Text.Trim.ToUpper & "*" _
                    And UCase(row.Cells("collmo").Value & "") Like txtsearchlmo.Text.Trim.ToUpper & "*"
            End If
        Next
    End Sub
End Class
