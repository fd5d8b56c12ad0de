' Company-wide settings form that loads one companymaster row (status=0) into text boxes and combo
' boxes and writes them back with a single parameterised UPDATE. On load, a few fields come from
' the table built from com.fetch_company(), and then FetchSettings reads its own copy of the row.
' Flags appear in the UI as "TRUE"/"FALSE" text and are stored as bits, so the load and save code
' must agree on those exact strings.
Imports System.Data.SqlClient
Public Class CompanySettings
    Dim con As New connectionclass
    Dim op As New operations
    Dim com As New companyregisteration
    Private Sub CompanySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' Only row 0 is read, so this expects at least one row. cbobilltype is set only here
        ' because FetchSettings does not select bill_type.
        dt = op.selecttype(com.fetch_company())
        txtpurchasesNativeplace.Text = dt.Rows(0)(0)
        txtsalesNative.Text = dt.Rows(0)(1)

        txtPrintName.Text = IIf(IsDBNull(dt.Rows(0)(5)), "", dt.Rows(0)(5))
        cbobilltype.Text = IIf(IsDBNull(dt.Rows(0)("bill_type")), "", dt.Rows(0)("bill_type"))

        ' Runs after the fields above, so its values replace the native places and print name
        ' whenever a status=0 row exists.
        Call FetchSettings()

    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' The WHERE clause matches FetchSettings, so the save targets the row that was displayed.
        ' Every row with status=0 gets the same values.
        Dim cmd As New SqlCommand("update companymaster set purchasenativeplace=@pnative,salesnativeplace=@snative,form8binvoicestart=@form8binvoicestart,form8invoicestart=@form8invoicestart,defaultformtype=@defaultformtype,Auto_Cmp_No=@Auto_Cmp_No, Print_Without_CmpName=@Print_Without_CmpName ,Show_Incentive=@Show_Incentive,Purch_Without_Slno=@Purch_Without_Slno , PrintName=@PrintName,Machine_Wise_Service=@Machine_Wise_Service,update_model=@update_model,mf_engineer_wise=@mf_engineer_wise,slno_based_print=@slno_based_print,bill_type=@billtype,machine=@machine,spare=@spare,onlinecon=@onlinecon,one_inv=@one_inv,start_inv=@start_inv where status=0", con.sqlcon())
        cmd.Parameters.Add("@onlinecon", SqlDbType.VarChar, 250).Value = txtonlinecon.Text.Trim()

        cmd.Parameters.Add("@pnative", SqlDbType.VarChar, 250).Value = txtpurchasesNativeplace.Text.Trim()
        cmd.Parameters.Add("@snative", SqlDbType.VarChar, 250).Value = txtsalesNative.Text.Trim()
        ' The text is converted to a number when the command executes. An empty or non-numeric box
        ' therefore fails inside the Try below and shows the error message.
        cmd.Parameters.Add("@form8binvoicestart", SqlDbType.BigInt, 250).Value = txt8b.Text.Trim()
        cmd.Parameters.Add("@form8invoicestart", SqlDbType.BigInt, 250).Value = txt8D.Text.Trim()
        cmd.Parameters.Add("@defaultformtype", SqlDbType.VarChar, 250).Value = cboDefaultFormtype.Text.Trim()
        ' Only the exact text "TRUE" saves 1; anything else, including "True", saves 0.
        ' FetchSettings writes back "TRUE"/"FALSE", so a load-then-save round trip keeps each
        ' flag.
        cmd.Parameters.Add("@Auto_Cmp_No", SqlDbType.Bit).Value = IIf(cmbCmpNo.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@Print_Without_CmpName", SqlDbType.Bit).Value = IIf(cmbPrint.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@Show_Incentive", SqlDbType.Bit).Value = IIf(cmbIncentive.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@Purch_Without_Slno", SqlDbType.Bit).Value = IIf(cmbSlNO.Text = "TRUE", 1, 0)
        ' The print name is always stored uppercased, so "abc " is saved as "ABC".
        cmd.Parameters.Add("@PrintName", SqlDbType.VarChar, 250).Value = txtPrintName.Text.Trim().ToUpper().Trim()
        cmd.Parameters.Add("@Machine_Wise_Service", SqlDbType.Bit).Value = IIf(cmbService.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@update_model", SqlDbType.Bit).Value = IIf(cmbModel.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@mf_engineer_wise", SqlDbType.Bit).Value = IIf(cmbEngineer.Text = "TRUE", 1, 0)
        cmd.Parameters.Add("@slno_based_print", SqlDbType.VarChar, 100).Value = cboprintpro.Text.Trim()

        cmd.Parameters.Add("@billtype", SqlDbType.VarChar, 100).Value = cbobilltype.Text.Trim()

        cmd.Parameters.Add("@machine", SqlDbType.Int).Value = txt18.Text.Trim()
        cmd.Parameters.Add("@spare", SqlDbType.Int).Value = txt28.Text.Trim()

        cmd.Parameters.Add("@one_inv", SqlDbType.VarChar, 100).Value = cboone_inv.Text.Trim()
        cmd.Parameters.Add("@start_inv", SqlDbType.Float).Value = txtstart_inv.Text.Trim()

        Dim cnt As Integer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Try
            cnt = cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' A count of 0 means no status=0 row matched, and no message is shown.
        If cnt > 0 Then
            MsgBox("Successfully updated the settings")
        End If


    End Sub

    ''' <summary>
    ''' Reads the settings through con.dupcon. Columns 0 to 12 are read by position and must stay in
    ''' the same order as this SELECT list; later columns are read by name.
    ''' </summary>
    Private Sub FetchSettings()
        Try
            If con.dupcon.State = ConnectionState.Closed Then
                con.dupcon.Open()
            End If
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select purchasenativeplace,salesnativeplace,form8binvoicestart,form8invoicestart,defaultformtype,Auto_Cmp_No, Print_Without_CmpName,Show_Incentive,Purch_Without_Slno , PrintName,Machine_Wise_Service,update_model ,mf_engineer_wise,slno_based_print,machine,spare,onlinecon,one_inv,start_inv from companymaster where status=0", con.dupcon)
            da.Fill(dt)
            con.dupcon.Close()
            ' With no matching row, the values set during load are left in place.
            If dt.Rows.Count <= 0 Then
                Exit Sub
            End If
            txtpurchasesNativeplace.Text = dt.Rows(0)(0)
            txtsalesNative.Text = dt.Rows(0)(1)
            txt8b.Text = dt.Rows(0)(2)
            txt8D.Text = dt.Rows(0)(3)
            cboDefaultFormtype.Text = dt.Rows(0)(4)
            ' A stored bit of 0 shows "FALSE" and any other value shows "TRUE", the same strings
            ' btnSubmit_Click tests for.
            cmbCmpNo.Text = IIf(dt.Rows(0)(5) = 0, "FALSE", "TRUE")
            cmbPrint.Text = IIf(dt.Rows(0)(6) = 0, "FALSE", "TRUE")
            cmbIncentive.Text = IIf(dt.Rows(0)(7) = 0, "FALSE", "TRUE")
            cmbSlNO.Text = IIf(dt.Rows(0)(8) = 0, "FALSE", "TRUE")
            txtPrintName.Text = IIf(IsDBNull(dt.Rows(0)(9)), "", dt.Rows(0)(9))
            cmbService.Text = IIf(dt.Rows(0)(10) = 0, "FALSE", "TRUE")
            cmbModel.Text = IIf(dt.Rows(0)(11) = 0, "FALSE", "TRUE")
            cmbEngineer.Text = IIf(dt.Rows(0)(12) = 0, "FALSE", "TRUE")
            ' A null slno_based_print shows "NO" instead of a blank box.
            If Not (IsDBNull(dt.Rows(0)("slno_based_print"))) Then
                cboprintpro.Text = dt.Rows(0)("slno_based_print")
            Else
                cboprintpro.Text = "NO"
            End If
            ' Null numeric columns show as empty text, which the save would then send to an Int
            ' parameter.
            txt18.Text = IIf(IsDBNull(dt.Rows(0)("machine")), "", dt.Rows(0)("machine"))
            txt28.Text = IIf(IsDBNull(dt.Rows(0)("spare")), "", dt.Rows(0)("spare"))
            txtonlinecon.Text = IIf(IsDBNull(dt.Rows(0)("onlinecon")), "", dt.Rows(0)("onlinecon"))
            cboone_inv.Text = IIf(IsDBNull(dt.Rows(0)("one_inv")), "", dt.Rows(0)("one_inv"))
            txtstart_inv.Text = IIf(IsDBNull(dt.Rows(0)("start_inv")), "", dt.Rows(0)("start_inv"))

        Catch ex As Exception
            ' Any failure closes the connection and reports the message. Fields already filled
            ' before the error keep their new values.
            con.dupcon.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnstateadd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnstateadd.Click
        ' Opens AddState inside master1 at (0,25) and hides this form. Nothing here shows it
        ' again.
        AddState.MdiParent = master1
        AddState.Location = New Point(0, 25)
        Me.Visible = False
        AddState.Show()
    End Sub

End Class
