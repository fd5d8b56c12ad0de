' Builds the rows of a stamping request grid from the form's inputs and looks up related records
' in SQL Server. btnAdd_Click checks the inputs in a fixed order. It then adds either one machine
' or one row for each serial in a numeric series, and each row gets a machine ID and a reference
' number. The lookup functions share con.sqlcon, and most of them open it only when it is closed
' and close it after reading. load_pno, load_billno and load_RefNo work as a chain that supplies
' each row's colpno value.
Imports System.Data.SqlClient
Partial Public Class StampingRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only for the duplicate-request check, which runs before any grid row is added.
    ''' </summary>
    Dim st As New stampingclass

    ''' <summary>
    ''' The label's text is copied into colCUstID on every row added, so a customer must already be
    ''' shown in it before Add is pressed.
    ''' </summary>
    Friend WithEvents lblCustID As System.Windows.Forms.Label
    Friend WithEvents colIsSeries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCUstID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblOldMachineID As System.Windows.Forms.Label

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Taken before any row is added, so later additions do not affect the duplicate scan
        ' below.
        Dim totalcount As Integer = dgv.Rows.Count

        If cboCompany.Text.Trim = "" Then
            MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
            cboCompany.Focus()
        ElseIf cboModel.Text.Trim = "" Then
            MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
            cboModel.Focus()
        ElseIf Not chkIsNumeric.Checked And cbomeSlno.Text.Trim = "" Then
            MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
            cbomeSlno.Focus()
        ElseIf chkIsNumeric.Checked And txtSSlno.Text.Trim = "" Then
            MsgBox("Please enter the Starting Series Number ", MsgBoxStyle.Information)
            ExpCtrl.Expanded = True
            txtSSlno.Clear()
            txtSSlno.Focus()
            Exit Sub
        ElseIf chkIsNumeric.Checked And Not IsNumeric(txtSSlno.Text.Trim) Then
            MsgBox("Please enter the valid Starting Series Number ", MsgBoxStyle.Information)
            ExpCtrl.Expanded = True
            txtSSlno.Clear()
            txtSSlno.Focus()
            Exit Sub
        ElseIf chkIsNumeric.Checked And Val(txtSSlno.Text) > Val(txtESlno.Text) Then
            MsgBox("Starting Series is greater than ending series number", MsgBoxStyle.Information)
            ExpCtrl.Expanded = True
            txtESlno.Clear()
            txtESlno.Focus()
            Exit Sub
        ElseIf chkIsNumeric.Checked And txtESlno.Text.Trim = "" Then
            MsgBox("Please enter the Ending Series Number ", MsgBoxStyle.Information)
            ExpCtrl.Expanded = True
            txtESlno.Clear()
            txtESlno.Focus()
            Exit Sub
        ElseIf chkIsNumeric.Checked And Not IsNumeric(txtESlno.Text.Trim) Then
            MsgBox("Please enter the valid Ending Series Number ", MsgBoxStyle.Information)
            ExpCtrl.Expanded = True
            txtESlno.Clear()
            txtESlno.Focus()
            Exit Sub
        ElseIf txtclass.Text.Trim = "" Then
            MsgBox("Please enter Class ", MsgBoxStyle.Information, "Class")
            txtclass.Focus()

        ElseIf txtCollectAmt.Text.Trim = "" Or Not IsNumeric(txtCollectAmt.Text) Then
            MsgBox("Please enter collected amount ", MsgBoxStyle.Information, "Class")
            txtCollectAmt.Focus()
            txtCollectAmt.Clear()
            Exit Sub
        ElseIf txtFees.Text.Trim = "" Or Not IsNumeric(txtFees.Text) Then
            MsgBox("Please enter Fees ", MsgBoxStyle.Information, "Fees")
            txtFees.Clear()
            txtFees.Focus()
            Exit Sub
        ElseIf st.fetchrequeststatusmodify(Me.cboCompany.Text.Trim.ToUpper, Me.cboModel.Text.Trim.ToUpper, Me.cbomeSlno.Text.Trim.ToUpper, cbosearchid.Text.Trim.ToUpper) = "exist" Then
            MsgBox("The request has been already created for this machine", MsgBoxStyle.Information, "Duplicate Request")
            cboCompany.Focus()
            Exit Sub
        Else
            ' The scan only compares in single-machine mode. Series rows are checked one serial at
            ' a time inside the series loop. Each match needs company, model and serial to equal
            ' the grid values after trimming and upper-casing.
            If totalcount > 1 Then
                For i As Integer = 0 To dgv.Rows.Count - 1
                    If Not chkIsNumeric.Checked Then
                        If cboCompany.Text.Trim.ToUpper = dgv.Rows(i).Cells("colCompany").Value And cboModel.Text.Trim.ToUpper = dgv.Rows(i).Cells("colModel").Value And cbomeSlno.Text.Trim.ToUpper = dgv.Rows(i).Cells("colSlno").Value Then
                            MsgBox("Item already entered ", MsgBoxStyle.Information, "Duplicate Entry")
                            cboCompany.Focus()
                            Exit Sub
                        End If
                    End If

                Next
            End If
            Dim slnos As New ArrayList

            ' Both modes call this, but only the series branch reads slnos. In single-machine mode
            ' the empty boxes pass 0 and 0.
            slnos = AddSlNos(Val(txtSSlno.Text), Val(txtESlno.Text))
            Dim exists As String = ""
            Dim existst As String = ""
            Dim refcheck As String = ""

            Dim refno As String = ""
            If Not chkIsNumeric.Checked Then

                'for same numeric same series
                exists = checkexistcustomer(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeSlno.Text.Trim.ToUpper)
                existst = checkexiststock(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper, cbomeSlno.Text.Trim.ToUpper)
                ' The machine is accepted when either lookup returns "exist". Only when both fail
                ' are the three combo boxes cleared and the add stopped.
                If exists <> "exist" And existst <> "exist" Then
                    MsgBox("Machine  does not exist in stockRegister or  Stamping details database")
                    cboCompany.Text = ""
                    cboModel.Text = ""
                    cbomeSlno.Text = ""
                    Exit Sub
                End If
                refno = ""
                ' Builds the reference in two steps: purchase number, then its bill number. If
                ' that chain gives nothing, the machine_stock refno is used instead. VB compares
                ' Nothing equal to "", so a lookup with no rows counts as empty here.
                refno = load_pno(cboCompany.Text.Trim, cboModel.Text.Trim, cbomeSlno.Text.Trim)
                If refno <> "" Then
                    refcheck = load_billno(refno)
                End If
                If refcheck = "" Then refcheck = load_RefNo(cboCompany.Text.Trim, cboModel.Text.Trim, cbomeSlno.Text.Trim)

                ' Rows.Add inserts above the placeholder row, so the index read before the call
                ' becomes the index of the new row.
                Dim i As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells("colCompany").Value = cboCompany.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colModel").Value = cboModel.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colSlno").Value = cbomeSlno.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colMax").Value = lblmax.Text.Trim
                dgv.Rows(i).Cells("colSensitivity").Value = lblsensitive.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colMin").Value = lblmin.Text.Trim
                dgv.Rows(i).Cells("colClass").Value = txtclass.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colFee").Value = txtFees.Text.Trim.ToUpper
                dgv.Rows(i).Cells("colqty").Value = 1
                dgv.Rows(i).Cells("colCAmt").Value = txtCollectAmt.Text.Trim
                dgv.Rows(i).Cells("colIsSeries").Value = IIf(chkIsNumeric.Checked = False, "N", "Y")
                ' In this branch the check box is clear, so the range repeats the serial. For
                ' example, serial A12 gives "A12-A12", and colIsSeries is "N".
                dgv.Rows(i).Cells("colRange").Value = IIf(chkIsNumeric.Checked = False, cbomeSlno.Text.Trim & "-" & cbomeSlno.Text.Trim, txtSSlno.Text.Trim & "-" & txtESlno.Text.Trim)
                dgv.Rows(i).Cells("colCUstID").Value = lblCustID.Text.Trim

                ' The lookup uses the stored, upper-cased cell values, not the raw combo text.
                dgv.Rows(i).Cells("colMachineID").Value = FetchMachineID(dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value)
                lblOldMachineID.Text = ""
                ' "op" is stored only when both lookups come back empty. If a purchase number was
                ' found but has no bill and no stock refno, colpno is left as an empty string.
                If refno = "" And refcheck = "" Then
                    dgv.Rows(i).Cells("colpno").Value = "op"

                Else

                    dgv.Rows(i).Cells("colpno").Value = refcheck

                End If

            Else
                'for numeric series
                Dim stslno As New ArrayList
                Dim stlen As Integer
                Dim fnlen As Integer
                Dim zeropos As Integer

                Dim slnochk As String

                'for series numeric
                stlen = Len(txtSSlno.Text.Trim)
                fnlen = Len(txtESlno.Text.Trim)
                If chkIsNumeric.Checked Then
                    'for numeric series starts with zero
                    If txtSSlno.Text.Trim.Substring(0, 1) = "0" Then
                        If Not Len(txtSSlno.Text) = Len(txtESlno.Text) Then
                            MsgBox("Starting SlNo. length is not equal to the end slno. length", MsgBoxStyle.Information)
                            ExpCtrl.Enabled = True
                            txtSSlno.Focus()
                            Exit Sub
                        End If
                        ' The loop counts the start serial's leading zeros. For "007" it reaches
                        ' position 2 and jumps to pp with zeropos equal to 2. For an all-zero
                        ' start such as "000" the loop runs to the end, and zeropos ends at 3.
                        For zeropos = 0 To Len(txtSSlno.Text) - 1

                            If txtSSlno.Text.Trim.Substring(zeropos, 1) = "0" Then
                                stslno.Add(txtSSlno.Text.Trim.Substring(zeropos, 1))
                            Else
                                GoTo pp
                            End If
                        Next
                    End If
                End If
pp:
                'add zeros to serial no

                For i As Integer = 0 To zeropos - 1
                    slnochk = slnochk & "0"
                Next
                Dim ssilno As Integer
                For ssilno = 0 To slnos.Count - 1
' Re-entry point after a missing machine is skipped. The bound test is needed because ssilno is
' advanced by hand and GoTo bypasses the For loop's own end test. Leaving here still runs totalfee
' and the form reset at the end of the method.
chkslno:
                    If ssilno > slnos.Count - 1 Then
                        Exit For
                    End If
                    ' The prefix is cut so the serial is no wider than the end serial, and the cut
                    ' prefix is kept for later values. With "00", an end of "015" and the value
                    ' 10, "0010" is 4 characters, so one zero is removed and "010" is stored.
                    If Len(slnochk & slnos(ssilno)) > fnlen Then
                        slnochk = slnochk.Remove(0, Len(slnochk & slnos(ssilno)) - fnlen)
                    End If
                    'check duplicate
                    For isp As Integer = 0 To dgv.Rows.Count - 1
                        ' Each generated serial is compared with every grid row, including rows
                        ' added earlier in this same loop. The first clash stops the whole add, so
                        ' rows already added in this loop stay in the grid and the form reset is
                        ' skipped.
                        If cboCompany.Text.Trim.ToUpper = dgv.Rows(isp).Cells("colCompany").Value And cboModel.Text.Trim.ToUpper = dgv.Rows(isp).Cells("colModel").Value And slnochk & slnos(ssilno) = dgv.Rows(isp).Cells("colSlno").Value Then
                            MsgBox("Item already entered ", MsgBoxStyle.Information, "Duplicate Entry")
                            cboCompany.Focus()
                            Exit Sub
                        End If
                    Next
                    'end of check duplicate
                    exists = checkexistcustomer(Me.cboCompany.Text.Trim.ToUpper, Me.cboModel.Text.Trim.ToUpper, slnochk & slnos(ssilno))
                    existst = checkexiststock(Me.cboCompany.Text.Trim.ToUpper, Me.cboModel.Text.Trim.ToUpper, slnochk & slnos(ssilno).ToString)

                    ' A missing machine is reported by its full company-model-serial text. It is
                    ' then skipped without stopping the rest of the series.
                    If exists <> "exist" And existst <> "exist" Then
                        MsgBox(cboCompany.Text.Trim.ToUpper & "-" & cboModel.Text.Trim.ToUpper & "-" & slnochk & slnos(ssilno).ToString & " does not exist in stockRegister or  Stamping details database")
                        ssilno = ssilno + 1
                        GoTo chkslno
                    End If
                    'TAKE  ADDVICE NO AND USE IT FOR REFERENCE NO

                    'for same numeric numeric series
                    refno = ""
                    refcheck = ""
                    refno = load_pno(cboCompany.Text.Trim, cboModel.Text.Trim, slnochk & slnos(ssilno).ToString)
                    If refno <> "" Then
                        refcheck = load_billno(refno)
                    End If
                    If refcheck = "" Then refcheck = load_RefNo(Me.cboCompany.Text.Trim, Me.cboModel.Text.Trim, slnochk & slnos(ssilno).ToString)

                    Dim i As Integer = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(i).Cells("colCompany").Value = cboCompany.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colModel").Value = cboModel.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colSlno").Value = slnochk & slnos(ssilno)
                    dgv.Rows(i).Cells("colMax").Value = lblmax.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colSensitivity").Value = lblsensitive.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colMin").Value = lblmin.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colClass").Value = txtclass.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colFee").Value = txtFees.Text.Trim.ToUpper
                    dgv.Rows(i).Cells("colqty").Value = 1
                    dgv.Rows(i).Cells("colCAmt").Value = txtCollectAmt.Text.Trim
                    dgv.Rows(i).Cells("colIsSeries").Value = IIf(chkIsNumeric.Checked = False, "N", "Y")
                    ' Every row in a series gets the same range text taken from the boxes, for
                    ' example "007-015", and colIsSeries is "Y".
                    dgv.Rows(i).Cells("colRange").Value = IIf(chkIsNumeric.Checked = False, cbomeSlno.Text.Trim & "-" & cbomeSlno.Text.Trim, txtSSlno.Text.Trim & "-" & txtESlno.Text.Trim)
                    dgv.Rows(i).Cells("colCUstID").Value = lblCustID.Text.Trim

                    dgv.Rows(i).Cells("colMachineID").Value = FetchMachineID(dgv.Rows(i).Cells("colCompany").Value, dgv.Rows(i).Cells("colModel").Value, dgv.Rows(i).Cells("colSlno").Value)
                    If refno = "" And refcheck = "" Then
                        dgv.Rows(i).Cells("colpno").Value = "op"
                    Else
                        dgv.Rows(i).Cells("colpno").Value = refcheck

                    End If

                Next
            End If
            ' This runs after both branches to total the grid and reset the inputs. The company
            ' list is reloaded after Items.Clear so the next machine can be picked, and the
            ' collected amount goes back to "0".
            totalfee()
            txtclass.Clear()
            txtFees.Clear()
            cboCompany.Text = ""
            cboModel.Text = ""
            cbomeSlno.Text = ""
            cboCompany.Items.Clear()
            cboModel.Items.Clear()
            txtCollectAmt.Text = 0
            cbomeSlno.Items.Clear()
            LoadCompanyfornonstamping()
            cboCompany.Focus()
            txtSSlno.Clear()
            txtESlno.Clear()
        End If
    End Sub

    Function load_pno(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        ' If several rows match, the loop keeps the last row's value. If none match, the function
        ' returns Nothing.
        Dim cmd As New SqlCommand("select PurchaseNo from mechine_purchase_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno

        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        Dim PurchaseNo As String
        While dr.Read = True
            PurchaseNo = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return PurchaseNo


    End Function

    Function load_RefNo(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        ' A DBNull refno is turned into "", so a stock row without a reference gives the same
        ' result as no row.
        Dim cmd As New SqlCommand("select refno from machine_stock where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno

        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        Dim PurchaseNo As String
        While dr.Read = True
            PurchaseNo = IIf(IsDBNull(dr(0)) = False, dr(0), "")
        End While
        dr.Close()
        con.sqlcon.Close()
        Return PurchaseNo


    End Function

    Function load_MachineCode(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        ' Same key as load_RefNo but returns machine_id from machine_stock. This function neither
        ' opens nor closes con.sqlcon.
        Dim cmd As New SqlCommand("select machine_id from machine_stock where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno

        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim MACHINEID As String
        While dr.Read = True

            MACHINEID = dr(0)
        End While
        dr.Close()
        Return MACHINEID


    End Function


    Function load_billno(ByVal pno As String) As String
        ' Maps a purchase number from mechine_purchase_details to its bill number. Only rows with
        ' status 0 are read, and the last one wins.
        Dim cmd As New SqlCommand("select billno from mechine_purchase_master where purchaseno=@pno and status=0", con.sqlcon)
        cmd.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = pno

        Dim dr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        dr = cmd.ExecuteReader
        Dim PURCHASENO As String
        While dr.Read = True
            PURCHASENO = dr(0)
        End While
        dr.Close()
        con.sqlcon.Close()
        Return PURCHASENO
    End Function

    Private Sub Lblreference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Function FetchMachineID(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        ' stamping_details is tried first, and customer_records only when that gives nothing.
        ' Because VB compares Nothing equal to "", the case with no rows also goes to the second
        ' query.
        Dim cmd As New SqlCommand("select machine_id from stamping_details where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno

        Dim dr As SqlDataReader = cmd.ExecuteReader
        Dim MachineID As String
        While dr.Read = True
            MachineID = dr(0)
        End While
        dr.Close()
        If MachineID = "" Then

            Dim cmd2 As New SqlCommand("select machine_id from customer_records where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
            cmd2.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd2.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            cmd2.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno

            Dim dr2 As SqlDataReader = cmd2.ExecuteReader

            While dr2.Read = True
                MachineID = dr2(0)
            End While
            dr2.Close()
        End If
        Return MachineID

    End Function
    Private Function UpdateMachineID() As Integer
        ' Raises the stored counter by one on con.dupcon, a separate connection from the one the
        ' lookups use.
        Dim cmd As New SqlCommand("update  machineid set no=no+1 ", con.dupcon)
        Dim res1 As Integer = cmd.ExecuteNonQuery
    End Function
    Private Function GenerateMachineID() As Integer
        ' Reads the counter that UpdateMachineID raises. When the scalar is DBNull, 1 is returned
        ' instead.
        Dim cmd As New SqlCommand("select no from machineid  ", con.dupcon)
        Dim maxno As Integer = IIf(IsDBNull(cmd.ExecuteScalar) = False, cmd.ExecuteScalar, 1)
        Return maxno
    End Function
End Class
