Imports System.Data.SqlClient
''' <summary>
''' Company master (Settings > Company master): the company_master row the bills and registers
''' print, and its terms and conditions, through companyregisteration. Save inserts the row when
''' there is none, otherwise updates it. The company name is the registered one from companymaster
''' and the package is the one this company's registration recorded (Activation1.OnlineStatus), so
''' master1's package rules find their row; neither is typed here. Terms are kept under the row's
''' slno as compid.
''' </summary>
Public Class technocompanyregisteration
    Dim con As New connectionclass
    Dim com As New companyregisteration

    Private Sub technocompanyregisteration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clear()
            loaddetails()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    Private Sub loaddetails()
        Dim dt As DataTable = com.fetchcompanydetails()
        txtcompany.Text = com.fetch_company()
        If dt.Rows.Count = 0 Then
            lblcode.Text = com.getcode()
            Exit Sub
        End If
        ' getcode is one past the highest slno, so the existing row's slno is one less.
        lblcode.Text = com.getcode() - 1
        Dim r As DataRow = dt.Rows(0)
        txtregaddress.Text = r("regaddress").ToString
        txtregphone.Text = r("regphone").ToString
        txtregmobile.Text = r("regmobile").ToString
        txtregemail.Text = r("regemail").ToString
        txtaddress.Text = r("address").ToString
        txtphone.Text = r("phone").ToString
        txtmobile.Text = r("mobile").ToString
        txtemail.Text = r("email").ToString
        txttin.Text = r("tin").ToString
        txtcst.Text = r("cst").ToString
        txtdealershipno.Text = r("dealershipno").ToString
        txtrepairno.Text = r("repairno").ToString
        If Not IsDBNull(r("issuedate")) Then dtpissuedate.Value = r("issuedate")
        txtt1.Text = r("t1").ToString
        txtt2.Text = r("t2").ToString
        txtt3.Text = r("t3").ToString
        txtt4.Text = r("t4").ToString
        txtt5.Text = r("t5").ToString
        txtwmmlno.Text = r("wmmlno").ToString
        txtidno.Text = r("idno").ToString
        ' fetchcompanydetails leaves out companyicon, which the update writes back.
        Dim cmd As New SqlCommand("select companyicon from company_master where status=0", con.sqlcon)
        txticon.Text = cmd.ExecuteScalar().ToString
        cmd.Connection.Close()
        Dim terms As DataTable = com.fetchterms(lblcode.Text)
        If terms IsNot Nothing Then
            For i As Integer = 0 To terms.Rows.Count - 1
                dgvterms.Rows.Add(terms.Rows(i)(0), terms.Rows(i)(1))
            Next
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtcompany.Text.Trim = "" Then
            MsgBox("Please enter company name", MsgBoxStyle.Information, "Company")
            Exit Sub
        End If
        Try
            Dim i As Integer
            If com.fetchcompanydetails().Rows.Count = 0 Then
                Dim package As String = Activation1.OnlineStatus()
                If package = "" Then
                    MsgBox("The package of this company's registration is not found", MsgBoxStyle.Critical, "Company Master")
                    Exit Sub
                End If
                i = com.insertcompanyregisteration(txtcompany.Text.Trim, txtregaddress.Text.Trim, txtregphone.Text.Trim, txtregmobile.Text.Trim, txtregemail.Text.Trim, txtaddress.Text.Trim, txtphone.Text.Trim, txtmobile.Text.Trim, txtemail.Text.Trim,
                                                   txttin.Text.Trim, txtcst.Text.Trim, txtdealershipno.Text.Trim, txtrepairno.Text.Trim, dtpissuedate.Value.Date, txtt1.Text.Trim, txtt2.Text.Trim, txtt3.Text.Trim, txtt4.Text.Trim, txtt5.Text.Trim,
                                                   txtwmmlno.Text.Trim, txticon.Text.Trim, txtidno.Text.Trim, package)
            Else
                i = com.updatecompanyregisteration(txtcompany.Text.Trim, txtregaddress.Text.Trim, txtregphone.Text.Trim, txtregmobile.Text.Trim, txtregemail.Text.Trim, txtaddress.Text.Trim, txtphone.Text.Trim, txtmobile.Text.Trim, txtemail.Text.Trim,
                                                   txttin.Text.Trim, txtcst.Text.Trim, txtdealershipno.Text.Trim, txtrepairno.Text.Trim, dtpissuedate.Value.Date, txtt1.Text.Trim, txtt2.Text.Trim, txtt3.Text.Trim, txtt4.Text.Trim, txtt5.Text.Trim,
                                                   txticon.Text.Trim, txtwmmlno.Text.Trim, txtidno.Text.Trim)
            End If
            If i > 0 Then
                com.deleteterms(lblcode.Text)
                For Each row As DataGridViewRow In dgvterms.Rows
                    If Not row.IsNewRow AndAlso Trim(row.Cells(1).Value & "") <> "" Then
                        com.insertterms(lblcode.Text, row.Cells(1).Value.ToString.Trim)
                    End If
                Next
                MsgBox("Company details saved successfully", MsgBoxStyle.Information, "Company Master")
                clear()
                loaddetails()
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every input; companyregisteration calls it when an insert fails. The company name
    ''' is not an input and stays.
    ''' </summary>
    Public Sub clear()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox AndAlso c IsNot txtcompany Then c.Text = ""
        Next
        dtpissuedate.Value = Today
        dgvterms.Rows.Clear()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clear()
    End Sub
End Class
