' Adds machines to the purchase grid when the Add button is pressed, after validating the entry
' fields and rejecting duplicates. There are three entry modes: a single serial typed in txtSLNo,
' a quantity typed in txtSLNo (chkqty) that produces generated serials, and a numeric range from
' txtSSlno to txtESlno (chkIsNumeric) expanded through AddSlNos. Duplicates are looked for in the
' grid's own rows, through the mac object's stock and customer checks, and through the form's own
' checkduplicate methods. Whether btnPurchase or btnmodify is enabled selects the purchase or the
' modify checks. After rows are added, the total boxes are rebuilt from every grid row and
' changes() runs.
Imports System.Data.SqlClient
Partial Public Class machinepurchaseentryvbOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every failed check shows a message, moves focus and leaves without touching the grid. Rows
    ''' are added only after all validation and duplicate checks have passed, in order.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The machine ID label is regenerated on every click, before any validation, so it changes
        ' even when the entry is rejected.
        lblMachineID.Text = "M" & GenerateMachineID()
        Dim sp As Integer
        Dim ep As Integer
        Dim montharray As New ArrayList
        Dim startLen As Integer = Len(txtSSlno.Text.Trim)
        ' ep is the width of the trimmed ending serial. Range serials are padded with leading
        ' zeros to reach this width, so an ending of '0120' gives ep = 4.
        ep = Len(txtESlno.Text.Trim)
        Dim st As String
        Dim virtual_mac_no As String = ""
        ' In quantity mode a base for the generated serials is built. With btnmodify disabled it
        ' comes from lblPNo. Otherwise it comes from txtsearch plus the next grid row number, and
        ' since + binds tighter than &, a NewRowIndex of 3 gives 'M-<search>-4'.
        If chkqty.Checked = True Then

            If btnmodify.Enabled = False Then
                virtual_mac_no = "M-" & lblPNo.Text.Trim
            Else
                virtual_mac_no = "M-" & txtsearch.Text.Trim & "-" & dgv.NewRowIndex + 1
            End If
        End If

        ' For a numeric range whose start has leading zeros, both ends must have the same length
        ' so the padded serials line up. The loop then leaves sp at the count of leading zeros: a
        ' start of '0045' stops at index 2, giving sp = 2. When the start has no leading zero, sp
        ' stays 0.
        If chkIsNumeric.Checked = True Then
            If txtSSlno.Text.Trim.Substring(0, 1) = "0" Then
                If Len(txtSSlno.Text) <> Len(txtESlno.Text) Then
                    MsgBox("Starting SlNo. length is not equal to the end slno. length", MsgBoxStyle.Information)
                    ExpCtrl.Enabled = True
                    txtSSlno.Focus()
                    Exit Sub
                Else
                    For sp = 0 To Len(txtSSlno.Text) - 1
                        If txtSSlno.Text.Trim.Substring(sp, 1) = "0" Then
                            montharray.Add(txtSSlno.Text.Trim.Substring(sp, 1))
                        Else
                            Exit For
                        End If

                    Next
                End If

            End If
        End If
        ' st holds sp zeros, the prefix put in front of each range number. It only shrinks while
        ' padding, so it is rebuilt from sp before every later pass over the range.
        For k = 0 To sp - 1
            st = st & "0"
        Next
        ' Only SqlException is caught here; any other exception propagates out of the handler.
        Try
            Dim spl As New ArrayList
            spl.Clear()
            ' txtNetAmt is zeroed before validation and is not reset again before the totals loops
            ' add colPrice into it, so this line is what starts that sum.
            Me.txtNetAmt.Text = 0
            ' Validation runs as one ElseIf chain, so only the first failing rule is reported, and
            ' the Else branch is reached only when all of them pass. Prices must be numeric and
            ' above zero; the tax fields need only be numeric.
            If cbocompany.Text.Trim = "" Then
                MsgBox("Please select a manufacturar's name", MsgBoxStyle.Information, "Select Manufacturar")
                cbocompany.Focus()
            ElseIf cbomodel.Text.Trim = "" Then
                MsgBox("Please select a mechine model", MsgBoxStyle.Information, "Select Model")
                cbomodel.Focus()
            ElseIf chkIsNumeric.Checked = False And txtSLNo.Text.Trim = "" Then
                MsgBox("Please enter MECINE SLNO ", MsgBoxStyle.Information, "Mechine Slno")
                txtSLNo.Focus()

            ElseIf IsNumeric(txttax.Text.Trim.Trim) = False Then
                MsgBox("Please enter tax percent", MsgBoxStyle.Information, "Tax Amount")
                txttax.Clear()
                txttax.Focus()

            ElseIf chkIsNumeric.Checked = True And txtSSlno.Text.Trim = "" Then
                ExpCtrl.Expanded = True
                txtSSlno.Focus()
                MsgBox("Please enter the Starting SlNo", MsgBoxStyle.Information)

            ElseIf chkIsNumeric.Checked = True And txtESlno.Text.Trim = "" Then
                ExpCtrl.Expanded = True
                txtESlno.Focus()
                MsgBox("Please Enter the Ending SlNo ", MsgBoxStyle.Information)

            ElseIf chkIsNumeric.Checked = True And IsNumeric(txtSSlno.Text.Trim) = False Then
                ExpCtrl.Expanded = True
                txtSSlno.Focus()
                MsgBox("Invalid Starting SlNo ", MsgBoxStyle.Information)
            ElseIf chkIsNumeric.Checked = True And IsNumeric(txtESlno.Text.Trim) = False Then
                ExpCtrl.Expanded = True
                txtESlno.Focus()
                MsgBox("Invalid Ending SlNo ", MsgBoxStyle.Information)
            ElseIf IsNumeric(Me.txtPPrice.Text.Trim) = False Then
                MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
                txtPPrice.Clear()
                txtPPrice.Focus()

            ElseIf Val(Me.txtPPrice.Text.Trim) <= 0 Then

                MsgBox("Please enter the purchase price", MsgBoxStyle.Information, "Purchase Price")
                txtPPrice.Clear()
                txtPPrice.Focus()
            ElseIf IsNumeric(txtSPrice.Text.Trim) = False Then
                MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
                txtSPrice.Clear()
                txtSPrice.Focus()

            ElseIf Val(txtSPrice.Text.Trim) <= 0 Then
                MsgBox("Please enter the selling price", MsgBoxStyle.Information, "Selling Price")
                txtSPrice.Clear()
                txtSPrice.Focus()
            ElseIf IsNumeric(txtStax.Text.Trim) = False Then
                MsgBox("Please enter the sale tax", MsgBoxStyle.Information, "Selling Price")
                txtStax.Clear()
                txtStax.Focus()

            ElseIf chkIsNumeric.Checked = True And Val(txtSSlno.Text) > Val(txtESlno.Text) Then
                MsgBox("Starting SlNo. is greater than Ending Slno.", MsgBoxStyle.Information)
                ExpCtrl.Expanded = True
                txtSSlno.Clear()
                txtSSlno.Focus()
            Else
                ' Whichever tax entry is visible wins. With the single sale-tax box hidden, it
                ' becomes the sum of the CGST and SGST boxes (9 + 9 gives 18). With it shown, the
                ' split boxes are zeroed so that only one form of the tax is stored in the rows.
                If txtStax.Visible = False Then
                    txtStax.Text = Val(txtcgst.Text) + Val(txtsgst.Text)
                Else
                    txtcgst.Text = 0
                    txtsgst.Text = 0
                End If
                ' The purchase tax percent follows the same rule, using the percentage split
                ' boxes.
                If txttax.Visible = False Then
                    txttax.Text = Val(txtcgstp.Text) + Val(txtsgstp.Text)
                Else
                    txtcgstp.Text = 0
                    txtsgstp.Text = 0
                End If
                Dim com_modeNoDup As String
                Dim meslno_dup As String
                ' The enabled state of btnPurchase tells a new purchase from a modification; the
                ' modify variant also passes txtsearch.
                If btnPurchase.Enabled = True Then
                    com_modeNoDup = mac.Company_ModelAndMeslnoCheck(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper)
                Else
                    com_modeNoDup = mac.Company_ModelAndMeslnoCheckModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper, txtsearch.Text.Trim)
                End If
                ' The lookup result is matched against its exact message text, so this literal and
                ' the text returned by mac must stay identical.
                If com_modeNoDup = "The manufacturar with the model already entered !,Please try another model" Then
                    MsgBox("The manufacturar with the model already entered !,Please try another model", MsgBoxStyle.Information, "Invalid")
                    txtSSlno.Clear()
                    txtSSlno.Focus()
                    Exit Sub
                End If
                ' A second lookup on company and model alone stops the entry when it reports that
                ' the machine does not exist.
                meslno_dup = mac.Company_ModelAndMeslnoCheck1(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper)
                If meslno_dup = "The Machine does not exist!,Please try another model" Then
                    MsgBox("The Machine does not exist!,Please try another model", MsgBoxStyle.Information, "Invalid")
                    txtSSlno.Clear()
                    cbocompany.Focus()
                    Exit Sub
                End If
                ' Scans the rows already entered, stopping at Count - 2 so the trailing new-row
                ' placeholder is skipped. Company, model and serial (cells 2, 3 and 4) are
                ' compared uppercased against the candidate serials of the current mode.
                For q = 0 To dgv.Rows.Count - 2

                    If chkIsNumeric.Checked = False And chkqty.Checked = False Then
                        If cbocompany.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(2).Value()) And cbomodel.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(3).Value()) And txtSLNo.Text.ToUpper.Trim = UCase(dgv.Rows(q).Cells(4).Value()) Then
                            MsgBox("The machine is already entered", MsgBoxStyle.Information, "Duplicate Entry")
                            cbocompany.Focus()
                            Exit Sub
                        End If
                    ElseIf chkqty.Checked = True And chkIsNumeric.Checked = False Then
                        ' In quantity mode txtSLNo holds the count, and each generated serial from
                        ' suffix 1 up to that count is tested against the row.
                        For p As Long = 0 To txtSLNo.Text.Trim - 1
                            If cbocompany.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(2).Value()) And cbomodel.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(3).Value()) And virtual_mac_no & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & (p + 1) = UCase(dgv.Rows(q).Cells(4).Value()) Then
                                MsgBox("The machine is already entered", MsgBoxStyle.Information, "Duplicate Entry")
                                cbocompany.Focus()
                                Exit Sub
                            End If
                        Next
                    Else
                        ' In range mode the serial list comes from AddSlNos for the start and end
                        ' values, and each number is padded with st before comparing.
                        spl.Clear()
                        spl = AddSlNos(Val(txtSSlno.Text), Val(txtESlno.Text))
                        For p As Long = 0 To spl.Count - 1
                            ' Padding trims st so that prefix plus number is exactly ep
                            ' characters. With st '00' and ep 4, 45 gives '0045'. A value of 120
                            ' would make 5 characters, so one zero is removed and it becomes
                            ' '0120'.
                            If Len(st & spl(p)) > ep Then
                                st = st.Remove(0, Len(st & spl(p)) - ep)
                            End If
                            If cbocompany.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(2).Value()) And cbomodel.Text.Trim.ToUpper = UCase(dgv.Rows(q).Cells(3).Value()) And st & spl(p).ToString = UCase(dgv.Rows(q).Cells(4).Value()) Then
                                MsgBox("The machine is already entered", MsgBoxStyle.Information, "Duplicate Entry")
                                cbocompany.Focus()
                                Exit Sub
                            End If
                        Next
                    End If
                Next
                ' The grid scan may have shortened st, so it is rebuilt to sp zeros before the
                ' stock checks pad the range again.
                st = ""
                For k = 0 To sp - 1
                    st = st & "0"
                Next
                ' These lookups through mac report 'exist' for a serial already in stock or in
                ' customer records. Purchase mode and modify mode each call their own variant.
                If chkIsNumeric.Checked = False Then
                    If btnPurchase.Enabled = True And mac.checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper) = "exist" Then
                        MsgBox("machine with this slno. already Exist in the stock..")
                        txtSSlno.Clear()
                        txtSSlno.Focus()
                        Exit Sub
                    End If
                    If btnmodify.Enabled = True And mac.checkduplicatemodify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper, txtsearch.Text.Trim) = "exist" Then
                        MsgBox("machine with this slno. already Exist in the stock..")
                        txtSSlno.Clear()
                        txtSSlno.Focus()
                        Exit Sub
                    End If
                    '     -----------------check duplicate slno in ourclub---------------------------
                    If btnPurchase.Enabled = True And mac.checkduplicateCustomer(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper) = "exist" Then
                        MsgBox("machine with this slno. already Exist in customer records..", MsgBoxStyle.Information)
                        txtSSlno.Clear()
                        txtSSlno.Focus()
                        Exit Sub
                    End If
                    If btnmodify.Enabled = True And mac.checkduplicateCustomerModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSSlno.Text.Trim.ToUpper, txtsearch.Text.Trim) = "exist" Then
                        MsgBox("machine with this slno. already Exist in customer records..", MsgBoxStyle.Information)
                        txtSSlno.Clear()
                        txtSSlno.Focus()
                        Exit Sub
                    End If
                    '---------------------------------------------------------------------------------
                Else
                    'Using the new code for checking if the slnos already exist.
                    For p = 0 To spl.Count - 1
                        ' Each padded serial of the range goes through the same four stock and
                        ' customer lookups, and the first hit stops the entry.
                        If Len(st & spl(p)) > ep Then
                            st = st.Remove(0, Len(st & spl(p)) - ep)
                        End If
                        If btnPurchase.Enabled = True And mac.checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p)) = "exist" Then
                            MsgBox("machine with this slno. already Exist in the stock..")
                            txtSSlno.Clear()
                            txtSSlno.Focus()
                            Exit Sub
                        End If
                        If btnmodify.Enabled = True And mac.checkduplicatemodify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p), txtsearch.Text.Trim) = "exist" Then
                            MsgBox("machine with this slno. already Exist in the stock..")
                            txtSSlno.Clear()
                            txtSSlno.Focus()
                            Exit Sub
                        End If
                        '     -----------------check duplicate slno in ourclub---------------------------
                        If btnPurchase.Enabled = True And mac.checkduplicateCustomer(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p)) = "exist" Then
                            MsgBox("machine with this slno. already Exist in customer records..", MsgBoxStyle.Information)
                            txtSSlno.Clear()
                            txtSSlno.Focus()
                            Exit Sub
                        End If
                        If btnmodify.Enabled = True And mac.checkduplicateCustomerModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p), txtsearch.Text.Trim) = "exist" Then
                            MsgBox("machine with this slno. already Exist in customer records..", MsgBoxStyle.Information)
                            txtSSlno.Clear()
                            txtSSlno.Focus()
                            Exit Sub
                        End If
                        '---------------------------------------------------------------------------------
                        'end of the new code
                    Next
                End If
                ' st is rebuilt again for the stamping checks below.
                st = ""
                For k = 0 To sp - 1
                    st = st & "0"
                Next
                ' This block uses the form's own checkduplicate and checkduplicateModify rather
                ' than mac's, and reports matches as already present in the stamping details.
                If btnPurchase.Enabled = True Then
                    If chkIsNumeric.Checked = False And chkqty.Checked = False Then
                        If btnPurchase.Enabled = True And checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSLNo.Text.Trim.ToUpper) = "exist" Then
                            MsgBox("machine with this slno. already Exist in the stamping details..")
                            txtSLNo.Clear()
                            txtSLNo.Focus()
                            Exit Sub
                        End If
                    ElseIf chkIsNumeric.Checked = False And chkqty.Checked = True Then
                        ' txtSLNo minus 1 is converted implicitly and then by CInt, so a quantity
                        ' of 3 checks suffixes 1, 2 and 3.
                        For p = 0 To CInt(txtSLNo.Text.Trim - 1)
                            If checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, virtual_mac_no & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & (p + 1)) = "exist" Then
                                MsgBox("machine with this slno. already Exist in the stamping details..")
                                txtSLNo.Clear()
                                txtSLNo.Focus()
                                Exit Sub
                            End If
                        Next
                    Else
                        For p = 0 To spl.Count - 1
                            If Len(st & spl(p)) > ep Then
                                st = st.Remove(0, Len(st & spl(p)) - ep)
                            End If
                            If checkduplicate(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p)) = "exist" Then
                                MsgBox("machine with this slno. already Exist in the stamping details..")
                                txtSLNo.Clear()
                                txtSLNo.Focus()
                                Exit Sub
                            End If

                        Next

                        ' Restores the zero prefix after this pass over the range.
                        st = ""
                        For k = 0 To sp - 1
                            st = st & "0"
                        Next

                    End If
                ElseIf btnmodify.Enabled = True Then
                    ' Modify mode repeats the same three mode checks with the modify variant,
                    ' passing txtsearch.
                    If chkIsNumeric.Checked = False And chkqty.Checked = False Then
                        If checkduplicateModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, txtSLNo.Text.Trim.ToUpper, txtsearch.Text.Trim) = "exist" Then
                            MsgBox("machine with this slno. already Exist in the stamping details..")
                            txtSLNo.Clear()
                            txtSLNo.Focus()
                            Exit Sub
                        End If
                    ElseIf chkIsNumeric.Checked = False And chkqty.Checked = True Then
                        For p = 0 To CInt(txtSLNo.Text.Trim - 1)
                            If checkduplicateModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, virtual_mac_no & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & (p + 1), txtsearch.Text.Trim) = "exist" Then
                                MsgBox("machine with this slno. already Exist in the stamping details..")
                                txtSLNo.Clear()
                                txtSLNo.Focus()
                                Exit Sub
                            End If
                        Next

                    Else
                        For p = 0 To spl.Count - 1
                            If Len(st & spl(p)) > ep Then
                                st = st.Remove(0, Len(st & spl(p)) - ep)
                            End If
                            If checkduplicateModify(cbocompany.Text.Trim.ToUpper, cbomodel.Text.Trim.ToUpper, st & spl(p), txtsearch.Text.Trim) = "exist" Then
                                MsgBox("machine with this slno. already Exist in the stamping details..")
                                txtSLNo.Clear()
                                txtSLNo.Focus()
                                Exit Sub
                            End If

                        Next

                    End If
                End If
                ' Rebuilt once more so the range rows added below start from the full prefix.
                st = ""
                For k = 0 To sp - 1
                    st = st & "0"
                Next

                ' A selling price below the purchase price only needs confirmation. Answering No
                ' returns to the selling price box without adding anything.
                If Val(txtSPrice.Text) < Val(Me.txtPPrice.Text) Then
                    If MsgBox("The selling price is less than the purchase price ..Do you want to proceed..", MsgBoxStyle.YesNo, "Selling Price") = MsgBoxResult.No Then
                        txtSPrice.Focus()
                        Exit Sub
                    End If
                End If
                If chkIsNumeric.Checked = False And chkqty.Checked = False Then
                    ' Single mode adds one row. j is read before Rows.Add because the added row
                    ' takes the place of the new-row placeholder, so index j then refers to the
                    ' added row.
                    Dim j As Integer = dgv.NewRowIndex
                    dgv.Rows.Add()
                    dgv.Rows(j).Cells(1).Value = j + 1
                    dgv.Rows(j).Cells(2).Value = cbocompany.Text.ToUpper
                    dgv.Rows(j).Cells(3).Value = cbomodel.Text.ToUpper
                    dgv.Rows(j).Cells(4).Value = txtSLNo.Text.ToUpper
                    dgv.Rows(j).Cells(5).Value = Val(txtPPrice.Text)
                    ' Cell 6 is the purchase tax amount, price times tax percent over 100, so 1000
                    ' at 18 gives 180. The CGST and SGST amount columns below use the same formula
                    ' with their own percentages, so 1000 at 9 gives 90.
                    dgv.Rows(j).Cells(6).Value = (dgv.Rows(j).Cells(5).Value * Val(txttax.Text.Trim)) / 100
                    dgv.Rows(j).Cells("colchoice").Value = cmbchoice.Text.Trim
                    dgv.Rows(j).Cells("colstate").Value = cmbstate.Text.Trim
                    dgv.Rows(j).Cells("colSprice").Value = txtSPrice.Text.Trim
                    dgv.Rows(j).Cells("colStax").Value = txtStax.Text.Trim

                    dgv.Rows(j).Cells("colCGST").Value = txtcgst.Text.Trim
                    dgv.Rows(j).Cells("colSGST").Value = txtsgst.Text.Trim
                    dgv.Rows(j).Cells("colCGSTp").Value = txtcgstp.Text.Trim
                    dgv.Rows(j).Cells("colcgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtcgstp.Text.Trim)) / 100
                    dgv.Rows(j).Cells("colSGSTp").Value = txtsgstp.Text.Trim
                    dgv.Rows(j).Cells("colsgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtsgstp.Text.Trim)) / 100
                    ' The totals are rebuilt from zero by summing every data row, rather than by
                    ' adding only the new row's values.
                    Me.txtTAmt.Text = 0
                    Me.txtdiscount.Text = 0
                    Me.txtNetTax.Text = 0
                    Me.txtGtotal.Text = 0
                    Me.txtFright.Text = 0
                    txttcgst.Text = 0
                    txttsgst.Text = 0
                    'change30/5/16
                    For j = 0 To dgv.Rows.Count - 2
                        Me.txtTAmt.Text = Val(Me.txtTAmt.Text) + dgv.Rows(j).Cells(5).Value
                        ' txtNetAmt sums colPrice, a column this handler does not fill.
                        Me.txtNetAmt.Text = Val(Me.txtNetAmt.Text) + dgv.Rows(j).Cells("colPrice").Value
                        Me.txtNetTax.Text = Val(Me.txtNetTax.Text) + dgv.Rows(j).Cells(6).Value
                        txttcgst.Text = Val(txttcgst.Text) + dgv.Rows(j).Cells("colcgstamtp").Value
                        txttsgst.Text = Val(txttsgst.Text) + dgv.Rows(j).Cells("colsgstamtp").Value
                    Next
                    ' The tax total is multiplied by zero, so cess always ends as 0.
                    txtcess.Text = Val(Me.txtNetTax.Text) * 0
                    ' changes() runs only after the running totals have been filled in.
                    changes()
                    ''change30/5/16
                    txtPAmt.Text = 0
                    ' Column 1 is renumbered 1, 2, 3 and so on over the data rows so the numbering
                    ' stays continuous.
                    For j = 0 To dgv.Rows.Count - 2
                        dgv.Rows(j).Cells(1).Value = j + 1
                    Next
                    txtSSlno.Clear()
                    cbocompany.Focus()
                ElseIf chkIsNumeric.Checked = False And chkqty.Checked = True Then
                    ' Quantity mode adds one row per unit. The serial joins the base, the first
                    ' two characters of the company and model, the purchase price and a counter
                    ' starting at 1. A base of 'M-P7', company 'Alpha', model 'Beta', price 1500
                    ' and the second unit give 'M-P7-Al-Be-1500-2'.
                    For slno_index = 0 To CInt(txtSLNo.Text.Trim - 1)
                        Dim j As Integer = dgv.NewRowIndex
                        dgv.Rows.Add()
                        dgv.Rows(j).Cells(1).Value = j + 1
                        dgv.Rows(j).Cells(2).Value = cbocompany.Text.ToUpper
                        dgv.Rows(j).Cells(3).Value = cbomodel.Text.ToUpper
                        dgv.Rows(j).Cells(4).Value = virtual_mac_no & "-" & Mid(cbocompany.Text, 1, 2) & "-" & Mid(cbomodel.Text, 1, 2) & "-" & txtPPrice.Text.Trim & "-" & (slno_index + 1)
                        dgv.Rows(j).Cells(5).Value = Val(txtPPrice.Text)
                        dgv.Rows(j).Cells(6).Value = (dgv.Rows(j).Cells(5).Value * Val(txttax.Text.Trim)) / 100
                        dgv.Rows(j).Cells("colchoice").Value = cmbchoice.Text.Trim
                        dgv.Rows(j).Cells("colstate").Value = cmbstate.Text.Trim
                        dgv.Rows(j).Cells("colSprice").Value = txtSPrice.Text.Trim
                        dgv.Rows(j).Cells("colStax").Value = txtStax.Text.Trim

                        dgv.Rows(j).Cells("colCGST").Value = txtcgst.Text.Trim
                        dgv.Rows(j).Cells("colSGST").Value = txtsgst.Text.Trim
                        dgv.Rows(j).Cells("colCGSTp").Value = txtcgstp.Text.Trim
                        dgv.Rows(j).Cells("colcgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtcgstp.Text.Trim)) / 100
                        dgv.Rows(j).Cells("colSGSTp").Value = txtsgstp.Text.Trim
                        dgv.Rows(j).Cells("colsgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtsgstp.Text.Trim)) / 100
                    Next
                    ' The totals are rebuilt once, after all units have been added.
                    Me.txtTAmt.Text = 0
                    Me.txtdiscount.Text = 0
                    Me.txtNetTax.Text = 0
                    Me.txtGtotal.Text = 0
                    Me.txtFright.Text = 0
                    txttcgst.Text = 0
                    txttsgst.Text = 0
                    For j = 0 To dgv.Rows.Count - 2
                        Me.txtTAmt.Text = Val(Me.txtTAmt.Text) + dgv.Rows(j).Cells(5).Value
                        Me.txtNetAmt.Text = Val(Me.txtNetAmt.Text) + dgv.Rows(j).Cells("colPrice").Value
                        Me.txtNetTax.Text = Val(Me.txtNetTax.Text) + dgv.Rows(j).Cells(6).Value
                        txttcgst.Text = Val(txttcgst.Text) + dgv.Rows(j).Cells("colcgstamtp").Value
                        txttsgst.Text = Val(txttsgst.Text) + dgv.Rows(j).Cells("colsgstamtp").Value
                    Next
                    changes()
                    txtPAmt.Text = 0
                    For j = 0 To dgv.Rows.Count - 2
                        dgv.Rows(j).Cells(1).Value = j + 1
                    Next

                    ' Clears the range and quantity inputs, collapses the expander and turns
                    ' numeric mode off, ready for the next entry.
                    txtSSlno.Clear()
                    txtESlno.Clear()
                    ExpCtrl.Expanded = False
                    chkIsNumeric.Checked = False
                    cbocompany.Focus()
                    txtSLNo.Clear()

                Else
                    Dim terminationArray As New ArrayList
                    ' Range mode adds one row per number from AddSlNos. Each number is padded by
                    ' st exactly as in the duplicate checks, so the stored serial matches the one
                    ' that was checked.
                    terminationArray = AddSlNos(Val(txtSSlno.Text), Val(txtESlno.Text))
                    For k = 0 To terminationArray.Count - 1
                        Dim j As Integer = dgv.NewRowIndex
                        dgv.Rows.Add()
                        If Len(st & terminationArray(k)) > ep Then
                            st = st.Remove(0, Len(st & terminationArray(k)) - ep)
                        End If
                        dgv.Rows(j).Cells(1).Value = j + 1
                        dgv.Rows(j).Cells(2).Value = cbocompany.Text.ToUpper
                        dgv.Rows(j).Cells(3).Value = cbomodel.Text.ToUpper
                        dgv.Rows(j).Cells(4).Value = st & terminationArray(k)
                        dgv.Rows(j).Cells(5).Value = Val(txtPPrice.Text)
                        dgv.Rows(j).Cells(6).Value = (dgv.Rows(j).Cells(5).Value * Val(txttax.Text.Trim)) / 100
                        dgv.Rows(j).Cells("colchoice").Value = cmbchoice.Text.Trim
                        dgv.Rows(j).Cells("colstate").Value = cmbstate.Text.Trim
                        dgv.Rows(j).Cells("colSprice").Value = txtSPrice.Text.Trim
                        dgv.Rows(j).Cells("colStax").Value = txtStax.Text.Trim
                        dgv.Rows(j).Cells("colCGST").Value = txtcgst.Text.Trim
                        dgv.Rows(j).Cells("colSGST").Value = txtsgst.Text.Trim
                        dgv.Rows(j).Cells("colCGSTp").Value = txtcgstp.Text.Trim
                        dgv.Rows(j).Cells("colcgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtcgstp.Text.Trim)) / 100
                        dgv.Rows(j).Cells("colSGSTp").Value = txtsgstp.Text.Trim
                        dgv.Rows(j).Cells("colsgstamtp").Value = (dgv.Rows(j).Cells(5).Value * Val(txtsgstp.Text.Trim)) / 100
                    Next
                    ' As in the other modes, the totals are reset and summed over every data row
                    ' before changes() runs.
                    txtTAmt.Text = 0
                    txtdiscount.Text = 0
                    txtNetTax.Text = 0
                    txtGtotal.Text = 0
                    txtFright.Text = 0
                    txttcgst.Text = 0
                    txttsgst.Text = 0
                    For j = 0 To dgv.Rows.Count - 2
                        txtTAmt.Text = Val(txtTAmt.Text) + dgv.Rows(j).Cells(5).Value
                        txtNetAmt.Text = Val(txtNetAmt.Text) + dgv.Rows(j).Cells("colPrice").Value
                        txtNetTax.Text = Val(txtNetTax.Text) + dgv.Rows(j).Cells(6).Value
                        txttcgst.Text = Val(txttcgst.Text) + dgv.Rows(j).Cells("colcgstamtp").Value
                        txttsgst.Text = Val(txttsgst.Text) + dgv.Rows(j).Cells("colsgstamtp").Value
                    Next
                    changes()
                    txtPAmt.Text = 0
                    For j = 0 To dgv.Rows.Count - 2
                        dgv.Rows(j).Cells(1).Value = j + 1
                    Next
                    ' The range inputs are cleared and numeric mode is switched off so the next
                    ' click starts from a fresh entry.
                    txtSSlno.Clear()
                    txtESlno.Clear()
                    ExpCtrl.Expanded = False
                    chkIsNumeric.Checked = False
                    cbocompany.Focus()
                    txtSLNo.Clear()
                End If
            End If
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try

    End Sub
End Class
