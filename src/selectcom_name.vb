' Hosts the company forms as an MDI parent and supplies the master connection string that the
' other forms reuse. The content of ConnectionIdentifier.txt decides the target. Empty content
' selects the local Database3.mdf, and anything else is taken as a server hosting DATABASE3. On
' load it shows the registration form when no active company exists, and otherwise the selection
' form.
Imports System.Data.SqlClient
Imports System.IO
Public Class selectcom_name
    ''' <summary>
    ''' Field initializers run in order, so servername is read before the strings below are built.
    ''' </summary>
    Public servername As String = getSErvername()
    Dim serverpart As String = "Data Source=" & "'" & servername & "'" & ";Initial Catalog=DATABASE3;User ID=SA;Connect Timeout=30;Max Pool Size=9999"
    Dim cpart As String = "Data Source=.\SQLEXPRESS;AttachDbFilename=" & Application.StartupPath & "\Database3.mdf;Integrated Security=True;Connect Timeout=30;User Instance=True"
    ''' <summary>
    ''' The file is read raw, so a trailing newline makes the content non-empty and selects the
    ''' server form.
    ''' </summary>
    Public cnstr As String = IIf(servername = "", cpart, serverpart)
    Public cn As New SqlConnection(cnstr)
    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click

        login.Show()
    End Sub
    Function getSErvername() As String
        Dim sr As New StreamReader(Application.StartupPath + "\\ConnectionIdentifier.txt")

        Dim servername As String = sr.ReadToEnd()

        sr.Close()
        Return servername
    End Function
    Private Sub selectcom_name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtcompany As New DataTable
        ' cnstr and cn were fixed at construction, so this re-read changes only the servername
        ' field.
        servername = getSErvername()
        dtcompany = fetch_company()
        If dtcompany.Rows.Count = 0 Then
            companyregistrationmaster.MdiParent = Me
            companyregistrationmaster.Show()
            companyregistrationmaster.Location = New Point(0, 0)
        Else
            SelectCompany.MdiParent = Me
            SelectCompany.Show()
            SelectCompany.Location = New Point(0, 0)
        End If


    End Sub
    Function fetch_company() As DataTable
        Dim dainward As SqlDataAdapter = New SqlDataAdapter("Select company from dbpath where status=0 ", cn)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim dtinward As New DataTable
        Try
            dainward.Fill(dtinward)
        Finally
            cn.Close()
        End Try
        Return dtinward
    End Function


    Private Sub btncreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreate.Click
        login.Show()
    End Sub
End Class
