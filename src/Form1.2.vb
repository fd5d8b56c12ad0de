Imports System
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Partial Public Class Form1
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnbrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrows.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtdbpath.Text = OpenFileDialog1.FileName.ToString()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtddbpath.Text = OpenFileDialog1.FileName.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Paths are trimmed and upper-cased before comparing, so the same file typed with different
    ''' case or surrounding spaces is still rejected as a comparison with itself.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If txtdbpath.Text.Trim.ToUpper = txtddbpath.Text.Trim.ToUpper Then
            MsgBox("Both files are same, Please try any one else", MsgBoxStyle.Information)
            txtddbpath.Clear()
        Else
            ' Results from the previous run are cleared and both delete buttons disabled before
            ' the chosen comparison runs, so a delete can only act on lists filled by this run.
            lst1.Items.Clear()
            lst2.Items.Clear()
            lst3.Items.Clear()
            lst4.Items.Clear()
            btnColDel.Enabled = False
            btnTblDel.Enabled = False
            txtTbl.Clear()
            ' Default value and nullability comparisons share FetchTablesDataTypes with the data
            ' type comparison. If no option is checked, nothing is fetched after the lists are
            ' cleared.
            If rbTable.Checked = True Then
                FetchTables()
            ElseIf rbColumn.Checked = True Then
                FetchTablesColumn()
            ElseIf rbDataType.Checked = True Then
                FetchTablesDataTypes()
            ElseIf rbDefault.Checked = True Then
                FetchTablesDataTypes()
            ElseIf rbNull.Checked = True Then
                FetchTablesDataTypes()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the table list of each file from information_schema.tables into its own DataTable.
    ''' Fill opens and closes each connection itself.
    ''' </summary>
    Private Sub CompareDb()
        Dim DB As String = txtdbpath.Text.Trim.ToUpper
        Dim DD As String = txtddbpath.Text.Trim.ToUpper
        Dim Con1 As New SqlConnection(con1str())
        Dim Con2 As New SqlConnection(con2str())
        Dim Sa As SqlDataAdapter
        Dim Sd As SqlDataAdapter
        Dim DbTable As New DataTable
        Dim DdTable As New DataTable
        ' Both queries must stay identical so the two DataTables have the same columns and can be
        ' compared row for row.
        Sa = New SqlDataAdapter("select * from information_schema.tables", Con1)
        Sa.Fill(DbTable)
        Sd = New SqlDataAdapter("select * from information_schema.tables", Con2)
        Sd.Fill(DdTable)
    End Sub
    ''' <summary>
    ''' Attaches the first file to the local SQLEXPRESS instance as a user instance under the
    ''' current Windows login. The path is appended exactly as typed, without trimming.
    ''' </summary>
    Function con1str() As String
        Dim path As String = txtdbpath.Text()
        con1str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + path
    End Function
    ''' <summary>
    ''' Same settings as con1str but for the second file. Any change to one string should be made to
    ''' both, or the two files would be opened differently.
    ''' </summary>
    Function con2str() As String
        Dim path As String = txtddbpath.Text()
        con2str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + path
    End Function
    ''' <summary>
    ''' When the first path is empty, focus moves to its browse button so the user can pick a file
    ''' next.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If txtdbpath.Text.Trim = "" Then
            MsgBox("Please Select the creation path", MsgBoxStyle.Information)
            btnbrows.Focus()
        End If
    End Sub
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtdbpath.Text.Trim = "" Then
            MsgBox("Please Select the creation path", MsgBoxStyle.Information)
            btnbrows.Focus()
        End If
    End Sub
    Private Sub rbNull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub rbDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDefault.CheckedChanged

    End Sub
End Class
