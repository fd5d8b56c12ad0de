Imports System.Data.SqlClient
''' <summary>
''' Transfer Data (Settings): carries the company settings of another registered company database,
''' such as the previous year's, into the current one. The source is one of the other companies in
''' dbpath, opened the way SelectCompany opens a company (its folder and COMPANY.mdf); the settings
''' CompanySettings edits are read from its companymaster row and written to this database's.
''' </summary>
Public Class CompanySettingsInNewFinancialYear
    Dim con As New connectionclass
    ''' <summary>
    ''' This one list serves as both the select column list and, split on commas, the update's SET
    ''' list. Every name must therefore exist in both databases, and there must be no spaces around
    ''' the commas, because each piece also becomes a parameter name.
    ''' </summary>
    Private Const Settings As String = "purchasenativeplace,salesnativeplace,form8binvoicestart,form8invoicestart,defaultformtype,Auto_Cmp_No,Print_Without_CmpName,Show_Incentive,Purch_Without_Slno,PrintName,Machine_Wise_Service,update_model,mf_engineer_wise,slno_based_print,bill_type,machine,spare,onlinecon,one_inv,start_inv"

    Private Sub CompanySettingsInNewFinancialYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As DataTable = SelectCompany.fetch_company()
            cbocompany.Items.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The company open in SelectCompany is left out, compared trimmed and without
                ' regard to case, so a company cannot be copied onto itself.
                If dt.Rows(i)(0).ToString.Trim.ToUpper <> SelectCompany.cmbcompany.Text.Trim.ToUpper Then
                    cbocompany.Items.Add(dt.Rows(i)(0).ToString)
                End If
            Next
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        If cbocompany.Text.Trim = "" Then
            MsgBox("Please select the company", MsgBoxStyle.Information, "Transfer Data")
            cbocompany.Focus()
            Exit Sub
        End If
        If MsgBox("Do you want to copy the settings of " & cbocompany.Text & " into this company?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            ' The upper-cased name is used both to look up the folder in dbpath and as the .mdf
            ' file name.
            Dim company As String = cbocompany.Text.Trim.ToUpper
            Dim path As DataTable = SelectCompany.fetch_dbpath(company)
            Dim dt As New DataTable
            ' The source database file is the dbpath folder plus "\" plus COMPANY.mdf; only its
            ' status=0 companymaster row is read.
            Dim da As New SqlDataAdapter("select " & Settings & " from companymaster where status=0", "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" & path.Rows(0)("dbpath").ToString & "\" & company & ".mdf")
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                MsgBox("No settings found in " & company, MsgBoxStyle.Information, "Transfer Data")
                Exit Sub
            End If
            Dim cmd As New SqlCommand("", con.sqlcon)
            Dim sets As String = ""
            ' For two columns a and b, this builds "a=@a,b=@b" and adds each value from the first
            ' source row, one parameter per column.
            For Each column As String In Settings.Split(","c)
                sets &= IIf(sets = "", "", ",") & column & "=@" & column
                cmd.Parameters.AddWithValue("@" & column, dt.Rows(0)(column))
            Next
            ' Every status=0 companymaster row of this database takes the copied values.
            cmd.CommandText = "update companymaster set " & sets & " where status=0"
            Dim cnt As Integer = cmd.ExecuteNonQuery()
            cmd.Connection.Close()
            ' When no row was updated, no message is shown.
            If cnt > 0 Then
                MsgBox("Settings transferred successfully", MsgBoxStyle.Information, "Transfer Data")
            End If
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
