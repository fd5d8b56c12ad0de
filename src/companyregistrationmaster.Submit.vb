' Windows form for registering a company. On load it enables the submit button, puts focus on the
' company name box and calls loadcombodisttype. Clicking submit checks the entry fields in a fixed
' order and stops at the first one that fails, with a message. Only after every check passes and
' the user confirms does it put a new SqlConnection into con1 and call createdb.
Imports System.Data.SqlClient
Partial Public Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    Private Sub companyregistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ma As Integer
        Select Case ma
            Case Is = 0
                bntsubmit.Enabled = True
            Case Is = 1
                bntsubmit.Enabled = False
        End Select

        txtcompany.Focus()
        loadcombodisttype()

    End Sub
    Private Sub bntsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntsubmit.Click

        ' Each branch of this ElseIf chain handles one field, so a click reports only the first
        ' missing or invalid value and leaves later fields unchecked until the next click.
        If (txtcompany.Text.Trim = "") Then
            MsgBox("Please enter company name", MsgBoxStyle.Information, "Company")
            txtcompany.Focus()


        ElseIf (txtaddress.Text.Trim = "") Then
            MsgBox("Please enter company address", MsgBoxStyle.Information, "Address")
            txtaddress.Focus()
        ElseIf (txtphone.Text.Trim = "") Then
            MsgBox("Please enter company phone", MsgBoxStyle.Information, "phone")
            txtphone.Focus()
        ElseIf Not (IsNumeric(txtmobile.Text.Trim) And (txtmobile.Text.Trim.Length = 10)) Then
            MsgBox("Please enter company mobile", MsgBoxStyle.Information, "Mobile")
            txtmobile.Focus()
        ElseIf (txtemail.Text.Trim = "") Then
            MsgBox("Please enter company email", MsgBoxStyle.Information, "email")
            txtemail.Focus()
        ElseIf (txtcst.Text = "") Then
            MsgBox("Please enter company cst", MsgBoxStyle.Information, "cst")
            txtcst.Focus()
        ElseIf (txttin.Text = "") Then
            MsgBox("Please enter company tin", MsgBoxStyle.Information, "tin")


        ElseIf (txtGsd_no.Text.Trim = "") Then
            MsgBox("Please enter company GST No", MsgBoxStyle.Information, "gst")
            txtGsd_no.Focus()
        ElseIf (txtState.Text = "") Then
            MsgBox("Please enter company State", MsgBoxStyle.Information, "State")
            txtState.Focus()
        ElseIf (txtscode.Text = "") Then
            MsgBox("Please enter company State code", MsgBoxStyle.Information, "StateCode")
            txtscode.Focus()
        ElseIf (txtdbpath.Text = "") Then

            MsgBox("Please select the database location", MsgBoxStyle.Information, "tin")
        ElseIf opt1.Checked = False And opt2.Checked = False Then
            MsgBox("Please select the Package", MsgBoxStyle.Information, "Package")
            opt1.Focus()
        Else
            ' Answering No does nothing, and the form keeps what was typed.
            If MsgBox("Do you want to proceed..?", MsgBoxStyle.YesNo, "Proceed") = MsgBoxResult.Yes Then
                Dim des As Integer = 0
                Dim s As String
                Dim str As String
                Dim pathstrd As String
                s = txtdbpath.Text
                s = s + "\"
                str = txtcompany.Text
                ' With a folder of D:\data and company Acme, the path becomes D:\data\Acme.
                pathstrd = s + str
                ' con1 is not declared in this method, so it is state shared outside it, and it
                ' gets its new connection before createdb runs.
                con1 = New SqlConnection(con1str())
                Call createdb()

            End If
        End If

    End Sub
End Class
