Imports System.Data.SqlClient
''' <summary>
''' Opening cash in hand (Master > Cash in hand). Saved once per company: the opening amount goes to
''' cash, to the company's cashstatus row and to cashtransactionhistory with payid 'cashinhand',
''' which the reports leave out of the day's movements. Every other cash entry refuses to run until
''' this is done ("please do the cashinhand entry").
''' </summary>
Public Class cashinhand
    Dim con As New connectionclass
    Dim cash As New cashclass
    Dim com As New companyregisteration
    Dim fc As New Finantialclass
    Dim User As New clsUserRights

    Private Sub cashinhand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        Try
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        User.SetUserRights(master1.lblUser.Text.Trim)
        txtAmount.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If User.Right_To_Add_Mst = False Then
            MsgBox("You have no right to Add master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtAmount.Text.Trim = "" Or Not IsNumeric(txtAmount.Text.Trim) Then
            MsgBox("Please enter the amount!", MsgBoxStyle.Information, "cash in hand entry")
            txtAmount.Focus()
            Exit Sub
        End If
        Dim con1 As New SqlConnection(con.dupconstr)
        Dim trans As SqlTransaction
        Try
            con1.Open()
            trans = con1.BeginTransaction
            Dim cmd As New SqlCommand("select count(*) from cashtransactionhistory where payid='cashinhand' and status=0", con1, trans)
            If CInt(cmd.ExecuteScalar) > 0 Then
                trans.Rollback()
                con1.Close()
                MsgBox("Cash in hand already entered!", MsgBoxStyle.Information, "cash in hand entry")
                btnSave.Enabled = False
                Exit Sub
            End If
            cmd = New SqlCommand("insert into cash(amount)values(@amount)", con1, trans)
            cmd.Parameters.Add("@amount", SqlDbType.Money, 100).Value = CDbl(txtAmount.Text.Trim)
            cmd.ExecuteNonQuery()
            Dim company As String = com.fetch_company
            ' A company without a cashstatus row gets one; an existing row takes the amount on top
            ' of what it holds.
            If cash.cashstatuscheck(company, con1, trans) = 0 Then
                cmd = New SqlCommand("insert into cashstatus(company,cashinhand,cashstatus)values(@company,@cashinhand,1)", con1, trans)
                cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
                cmd.Parameters.Add("@cashinhand", SqlDbType.Money, 100).Value = CDbl(txtAmount.Text.Trim)
                cmd.ExecuteNonQuery()
            Else
                cash.addcashinhand(company, CDbl(txtAmount.Text.Trim), con1, trans)
            End If
            cash.addcashtransaction(cash.generate_cashTrasaction_Id(con1, trans), dtpDate.Value.ToShortDateString, CDbl(txtAmount.Text.Trim), 0, "cashinhand", "Opening Cash In Hand", txtfyear.Text.Trim, con1, trans)
            trans.Commit()
            con1.Close()
            MsgBox("Cash in hand entered successfully!", MsgBoxStyle.Information, "cash in hand entry")
            btnSave.Enabled = False
        Catch ex As Exception
            If trans IsNot Nothing Then trans.Rollback()
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSave.Focus()
        End If
    End Sub
End Class
