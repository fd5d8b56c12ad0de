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
    Friend WithEvents colCustID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtgst As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

    Private Sub BtnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubmit.Click

        If Not User.Right_To_Add_Mst Then
            MsgBox("You have no right to Add master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The next machine ID is built before validation runs: if GenerateMachineID returns 41,
        ' the label shows "M42". The counter itself moves only through UpdateMachineID after a
        ' successful save.
        lblMachineID.Text = "M" + CStr(GenerateMachineID() + 1)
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
            ' The number placed here is later saved with an "OC" prefix as the stamping record's
            ' code.
            lblcno.Text = getid()
            Dim result As String
            result = checkmachinedetails(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper)
            If result = "notexist" Then
                MsgBox("Such Brand or Model does not Exist")
                cbocompany.Focus()


                Exit Sub
            End If
            ' A repeated name and place combination is only a warning; the user may continue.
            Dim res As String = cs.check_nameplacecombination(txtcnamem.Text.ToUpper.Trim, txtplace.Text.ToUpper.Trim)
            If res = "exist" Then

                If MsgBox("This Customer  already exist ! Do you want to  proceed ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The same brand, model and serial may not appear twice in the stamping details,
            ' whatever the customer.
            If checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper) = "exist" Then
                MsgBox("machine with this slno. already Exist in the stamping details..")
                txtslnom.Clear()
                txtslnom.Focus()
                Exit Sub
            End If

            ' If a stored customer ID differs from the one typed, the user either updates the
            ' stored ID or takes the stored value back into the field.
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
            ' A new LMO row is added only when the panchayath, LMO and region combination is not
            ' found. This call runs before the transaction begins and takes no connection or
            ' transaction.
            checklmo = se.checklmoexists(cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper)
            If checklmo = 0 Then
                lmooutput = lmo.AddLmo(lmo.NEWLmo(), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, "", "")
            End If
            Dim result1 As String

            result1 = op.checkduplicatecustomer(cbocompany.Text.Trim, cbomodel.Text.Trim, txtslnom.Text.Trim)
            ' Each step below runs only if the previous one reported more than zero rows. The
            ' commit happens only when the final stamping-details insert succeeds.
            Try
                con1.Open()
                trans = con1.BeginTransaction
                ' If the machine is already recorded for a customer, the customer insert is
                ' skipped, but the stamping steps still run.
                If result1 <> "exist" Then
                    output = ms.insertcustomerrecordsSales(txtcnamem.Text.Trim.ToUpper, txtaddress.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, txttin.Text.Trim, txtcst.Text.Trim, cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, CustType, txtaddress.Text.Trim.ToUpper, "0", "-", txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, "0", txtCustID.Text.Trim, lblMachineID.Text, txtgst.Text.Trim, con1, trans)

                End If

                Dim stampingoutput As Integer
                stampingoutput = mac.insertstampingwithcode(mac.getcode(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, con1, trans), cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, mac.fetchcapacity(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, con1, trans), lblMachineID.Text, con1, trans)
                Dim stampingUpdateOutput As Integer = 0
                If stampingoutput > 0 Then
                    stampingUpdateOutput = sc.updatestampingdetails1(cbocompany.Text.Trim, cbomodel.Text.Trim, txtslnom.Text.Trim, CDate(dtpStampDate.Text.Trim), cbopanchayath.Text.Trim.ToUpper, txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, txtcerno.Text.Trim, txtStampingQuarter.Text.Trim, txtCustID.Text.Trim, con1, trans)

                End If
                Dim custoutput As Integer = 0
                If stampingUpdateOutput > 0 Then
                    ' The third argument is "old" only when CustType is exactly "Old customer".
                    custoutput = removefromstamping(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, txtcnamem.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, txtphone.Text.Trim, IIf(CustType = "Old customer", "old", "new"))
                End If

                Dim operydetailsoutput As Integer = 0

                If custoutput > 0 Then


                    operydetailsoutput = ch.insertstampingdetails(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtslnom.Text.Trim.ToUpper, CDate(dtpStampDate.Text), txtlmo.Text.Trim.ToUpper, txtlmoregion.Text.Trim.ToUpper, cbopanchayath.Text.Trim.ToUpper, txtcerno.Text.Trim, "OC" + lblcno.Text.Trim, lblMachineID.Text, con1, trans)



                    ' This advances the machine ID counter before the transaction is committed.
                    UpdateMachineID()
                End If
                If operydetailsoutput > 0 Then


                    trans.Commit()
                    con1.Close()
                    Dim str As String = ""
                    str = con.getconnstr
                    If str <> "" Then
                        ' The copy step runs only when a connection string is configured.
                        My.Forms.AlterTable.copyclick("")
                    End If

                    MsgBox("Inserted the customer details")
                    loadreport("load")
                    clear()

                End If
            Catch ex As Exception
                ' Any exception undoes all transactional inserts, and no message is shown to the
                ' user.
                trans.Rollback()
                con1.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' This maps a month to a stamping quarter: 1-3 gives A, 4-6 gives B, 7-9 gives C, and 10 or
    ''' above gives D. For example, 8 gives "C Quarter". Zero or a negative value gives "".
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
    Private Sub OldCustomerEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Service and AMC modes show only their own machines and lock the customer fields. Submit
        ' is disabled further below.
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
        User.SetUserRights(My.Forms.master1.lblUser.Text.Trim)
        ' Tin and CST default to "0" so their required-field checks pass when unknown. The
        ' customer ID defaults to the "-" placeholder.
        txtcst.Text = CStr(0)
        txttin.Text = CStr(0)
        txtCustID.Text = "-"

        If CustType = "Service" Then
            btnRemove.Enabled = False
            BtnSubmit.Enabled = False

        ElseIf CustType = "Amc" Then
            btnRemove.Enabled = False
            BtnSubmit.Enabled = False
        End If

    End Sub

    Private Sub dtpStampDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStampDate.Leave
        ' The quarter is recomputed on both leave and value change, so the saved quarter always
        ' follows the picker.
        txtStampingQuarter.Text = StamQuarter(CInt(dtpStampDate.Value.Month))
    End Sub

    Private Sub dtpStampDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStampDate.ValueChanged
        txtStampingQuarter.Text = StamQuarter(CInt(dtpStampDate.Value.Month))

    End Sub
    Sub loadreport(ByVal opt As String)
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()

            dgv.Rows.Clear()


            ' The columns are expected in this order: company, model, serial, capacity, stamp
            ' date, name, place, phone, LMO, circle, panchayath, customer ID, machine ID.
            dt = loadreport1(opt)
            For i As Integer = 0 To dt.Rows.Count - 1

                ' NewRowIndex read before Add is the index of the row being added. Cell 1 holds a
                ' 1-based serial number.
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
                ' Missing IDs show as "-", the same placeholder the entry field uses.
                dgv.Rows(n).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "-", dt.Rows(i).Item(11))
                dgv.Rows(n).Cells("colMachineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "-", dt.Rows(i).Item(12))

                ' In Service or AMC mode, a "-" customer ID is looked up by name and place. A
                ' blank capacity is filled from the LMO details of that company, model and serial.
                Dim Service As Boolean = CustType = "Service" Or CustType = "Amc"
                If Service Then
                    If dgv.Rows(n).Cells("colCustID").Value = "-" Then
                        dgv.Rows(n).Cells("colCustID").Value = GetCustIDFromStampingDetails(dgv.Rows(n).Cells("colname").Value, dgv.Rows(n).Cells("colplace").Value)
                    End If

                    If Trim(dgv.Rows(n).Cells("colcapacity").Value) = "" Then
                        Dim LmoDetails As New DataTable
                        LmoDetails = fetchLmoDetails(dgv.Rows(n).Cells("colCompany").Value, dgv.Rows(n).Cells("colModel").Value, dgv.Rows(n).Cells("colSlno").Value)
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

            MsgBox(ex.Message)
        End Try


    End Sub
End Class
