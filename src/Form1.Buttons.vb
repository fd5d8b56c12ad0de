' Compares two SQL Server Express database files, a source (txtdbpath) and a destination
' (txtddbpath), and changes the destination to match. Each file is attached through a
' user-instance connection string built from its path. ButtonX1 clears the four lists and runs the
' fetch routine for the chosen option. Update and the list delete buttons act only on the
' destination, then run ButtonX1 again so the lists show the new state. The selection handlers
' keep the lists in step, and the two combos give a separate way to delete that does not depend on
' any comparison.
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

    ''' <summary>
    ''' The chosen file becomes the source path, which con1str attaches.
    ''' </summary>
    Private Sub btnbrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrows.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtdbpath.Text = OpenFileDialog1.FileName.ToString()
        End If
    End Sub
    ''' <summary>
    ''' The chosen file becomes the destination path, which con2str attaches and which every delete
    ''' and update changes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtddbpath.Text = OpenFileDialog1.FileName.ToString()
        End If
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' The paths are trimmed and upper-cased before they are compared, so " c:\data\A.MDF" and
        ' "C:\Data\a.mdf" count as the same file. Only the destination box is cleared, so the user
        ' picks that file again.
        If txtdbpath.Text.Trim.ToUpper = txtddbpath.Text.Trim.ToUpper Then
            MsgBox("Both files are same, Please try any one else", MsgBoxStyle.Information)
            txtddbpath.Clear()
        Else
            ' The lists and delete buttons are reset before each fetch, so nothing left from an
            ' earlier run can reach Update or a delete.
            lst1.Items.Clear()
            lst2.Items.Clear()
            lst3.Items.Clear()
            lst4.Items.Clear()
            btnColDel.Enabled = False
            btnTblDel.Enabled = False
            ' txtTbl names the table that column copies and column deletes act on, so it is
            ' cleared along with the lists.
            txtTbl.Clear()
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
    ''' Reads information_schema.tables of both databases into two local DataTables. Fill opens each
    ''' closed connection itself and closes it again afterwards.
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
        Sa = New SqlDataAdapter("select * from information_schema.tables", Con1)
        Sa.Fill(DbTable)
        Sd = New SqlDataAdapter("select * from information_schema.tables", Con2)
        Sd.Fill(DdTable)
    End Sub
    Function con1str() As String
        Dim path As String = txtdbpath.Text()
        ' Uses the local SQLEXPRESS instance with Windows authentication and a user instance. The
        ' path is attached as typed and is not trimmed, unlike the check in ButtonX1.
        con1str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + path
    End Function
    Function con2str() As String
        Dim path As String = txtddbpath.Text()
        con2str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + path
    End Function
    ''' <summary>
    ''' Only checks that a source path is set, and moves focus to the browse button if it is not.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If txtdbpath.Text.Trim = "" Then
            MsgBox("Please Select the creation path", MsgBoxStyle.Information)
            btnbrows.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs the same check as ButtonX2, but this method has no Handles clause.
    ''' </summary>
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
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Checking rbTable also raises rbTable_CheckedChanged when the value actually changes,
        ' which clears the lists. SetLabels then makes the labels read "Tables".
        rbTable.Checked = True
        SetLabels()
    End Sub
    ''' <summary>
    ''' Names the four lists after the chosen comparison.
    ''' </summary>
    Private Sub SetLabels()
        ' Every option other than tables gives "Columns". For example, rbNull makes lblL1 read
        ' "Source Columns".
        Dim what As String = IIf(rbTable.Checked, "Tables", "Columns")
        lblL1.Text = "Source " & what
        lblL2.Text = "Destination " & what
        lblL3.Text = what & " missing or different in destination"
        lblL4.Text = what & " only in destination"
    End Sub
    ''' <summary>
    ''' A change between tables, names and details clears the lists, so Update and the delete
    ''' buttons never act on another kind's results.
    ''' </summary>
    Private Sub rbTable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTable.CheckedChanged, rbDataType.CheckedChanged
        ' Only rbTable and rbDataType raise this handler. A change from rbColumn to rbNull touches
        ' neither of them, so the lists stay as they are.
        lst1.Items.Clear()
        lst2.Items.Clear()
        lst3.Items.Clear()
        lst4.Items.Clear()
        btnColDel.Enabled = False
        btnTblDel.Enabled = False
        SetLabels()
    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
        ' Entering the option group refreshes the labels, including for options whose changes are
        ' not wired above.
        SetLabels()
    End Sub
    ''' <summary>
    ''' Update: adds to the destination what the last comparison listed in lst3: the tables
    ''' (AddTable), or the columns of txtTbl with their source type (CopyColumn), then compares
    ''' again. Default and nullability differences are only listed.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' The empty-list check comes first, so the Yes/No prompt only appears when there is
        ' something to add.
        If lst3.Items.Count = 0 Then
            MsgBox("Nothing to update", MsgBoxStyle.Information)
        ElseIf rbDefault.Checked Or rbNull.Checked Then
            MsgBox("Default values and null settings are not updated here", MsgBoxStyle.Information)
        ElseIf MsgBox("Do you want to add the listed items to the destination database?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' In table mode each entry is passed whole as a table name. In the other modes only
            ' the text before the first comma is passed as the column, so an entry "AGE,INT"
            ' copies "AGE".
            For Each item As String In lst3.Items
                If rbTable.Checked Then
                    AddTable(item)
                Else
                    CopyColumn(txtTbl.Text, item.Split(","c)(0))
                End If
            Next
            ' Running the comparison again rebuilds all four lists and also clears txtTbl.
            ButtonX1_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Runs one statement on the destination database (the second path), where every delete acts.
    ''' </summary>
    Private Function RunOnDestination(ByVal sql As String) As Boolean
        ' Each call opens its own connection. When an exception occurs, the message is shown and
        ' False is returned, so callers skip their refresh.
        Try
            Dim con2 As SqlConnection = New SqlConnection(con2str)
            con2.Open()
            Dim cmd As SqlCommand = New SqlCommand(sql, con2)
            cmd.ExecuteNonQuery()
            con2.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    Private Function Bracket(ByVal name As String) As String
        ' Doubling each closing bracket keeps the name a single quoted identifier, so "a]b"
        ' becomes "[a]]b]".
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    Private Sub btnTblDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTblDel.Click
        ' Deletes are offered only from lst4, the list of items that exist only in the
        ' destination.
        If lst4.SelectedItem Is Nothing Then
            MsgBox("Please select the table from the list", MsgBoxStyle.Information)
        ElseIf MsgBox("Do you want to delete the table " & lst4.SelectedItem & " from the destination database?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The comparison is refreshed only after the drop succeeds.
            If RunOnDestination("drop table " & Bracket(lst4.SelectedItem)) Then ButtonX1_Click(sender, e)
        End If
    End Sub
    Private Sub btnColDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColDel.Click
        If lst4.SelectedItem Is Nothing Then
            MsgBox("Please select the column from the list", MsgBoxStyle.Information)
        ElseIf MsgBox("Do you want to delete the column " & lst4.SelectedItem & " of " & txtTbl.Text & " from the destination database?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The table comes from txtTbl and the column is the selected lst4 entry, both quoted
            ' through Bracket.
            If RunOnDestination("alter table " & Bracket(txtTbl.Text) & " drop column " & Bracket(lst4.SelectedItem)) Then ButtonX1_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Deletes by the combo text, with no comparison needed. On success the combo is cleared, but
    ''' the lists are not refreshed.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        If cmbTable.Text.Trim = "" Then
            MsgBox("Please select the table", MsgBoxStyle.Information)
        ElseIf MsgBox("Do you want to delete the table " & cmbTable.Text & " from the destination database?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If RunOnDestination("drop table " & Bracket(cmbTable.Text.Trim)) Then
                MsgBox("Table deleted", MsgBoxStyle.Information)
                cmbTable.Text = ""
            End If
        End If
    End Sub
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        If cmbTable.Text.Trim = "" Or cmbColomn.Text.Trim = "" Then
            MsgBox("Please select the table and the column", MsgBoxStyle.Information)
        ElseIf MsgBox("Do you want to delete the column " & cmbColomn.Text & " of " & cmbTable.Text & " from the destination database?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If RunOnDestination("alter table " & Bracket(cmbTable.Text.Trim) & " drop column " & Bracket(cmbColomn.Text.Trim)) Then
                MsgBox("Column deleted", MsgBoxStyle.Information)
                cmbColomn.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' The combos list the destination's tables, and the chosen table's columns, when entered.
    ''' </summary>
    Private Sub cmbTable_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTable.GotFocus
        ' No table filter is needed here. FillCombo still adds the @table_name parameter, which
        ' this query does not use.
        FillCombo(cmbTable, "select table_name from information_schema.tables order by 1", "")
    End Sub
    Private Sub cmbColomn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColomn.GotFocus
        ' The columns are filtered by the table text, so an empty table name gives an empty list.
        FillCombo(cmbColomn, "select column_name from information_schema.columns where table_name=@table_name order by ordinal_position", cmbTable.Text.Trim)
    End Sub
    Private Sub FillCombo(ByVal cmb As ComboBox, ByVal sql As String, ByVal TableName As String)
        ' With no destination path set, the combos are left unchanged.
        If txtddbpath.Text.Trim = "" Then Exit Sub
        Try
            Dim dt As DataTable = New DataTable
            ' Built from a connection string, the adapter creates its own connection, and Fill
            ' opens and closes it.
            Dim a As SqlDataAdapter = New SqlDataAdapter(sql, con2str)
            a.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            a.Fill(dt)
            ' The typed text is saved before Items.Clear and restored afterwards, so refreshing
            ' the list on focus keeps what the user entered.
            Dim keep As String = cmb.Text
            cmb.Items.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Names are stored upper-cased, for example "Orders" becomes "ORDERS", and the
                ' delete statements later use this text.
                cmb.Items.Add(UCase(dt.Rows(i)(0)))
            Next
            cmb.Text = keep
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub cmbTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTable.SelectedIndexChanged
        ' Changing the table empties the column combo, so a column from the earlier table cannot
        ' be paired with the new one.
        cmbColomn.Items.Clear()
        cmbColomn.Text = ""
    End Sub
    ''' <summary>
    ''' lst1 and lst2 move together, since the detail comparisons pair their rows by index; an entry
    ''' picked in lst3 or lst4 is shown in the full list of its side.
    ''' </summary>
    Private Sub lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst1.SelectedIndexChanged, lst2.SelectedIndexChanged, lst3.SelectedIndexChanged, lst4.SelectedIndexChanged
        Dim lst As ListBox = sender
        ' Clearing a list sets SelectedIndex to -1 and raises this event again; the early exit
        ' ignores that case.
        If lst.SelectedIndex < 0 Then Exit Sub
        If lst Is lst1 Or lst Is lst2 Then
            Dim other As ListBox = IIf(lst Is lst1, lst2, lst1)
            ' Setting the other list's index raises this handler for that list. Because the
            ' indexes are then equal, it stops there. If the index is past the end of the shorter
            ' list, that list is left alone: index 5 in lst1 with 4 items in lst2 changes nothing.
            If lst.SelectedIndex < other.Items.Count And other.SelectedIndex <> lst.SelectedIndex Then other.SelectedIndex = lst.SelectedIndex
        Else
            ' lst3 entries belong to the source side (lst1) and lst4 entries to the destination
            ' side (lst2). A failed search returns -1, and the selection is then left as it is.
            Dim full As ListBox = IIf(lst Is lst3, lst1, lst2)
            Dim i As Integer = full.FindStringExact(lst.SelectedItem)
            If i >= 0 Then full.SelectedIndex = i
        End If
    End Sub
    ''' <summary>
    ''' Entries show upper-cased, as the comparisons match them.
    ''' </summary>
    Private Sub lst_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ListControlConvertEventArgs) Handles lst1.Format, lst2.Format, lst3.Format, lst4.Format
        ' Only the displayed text is changed. The stored item keeps its case, and SelectedItem,
        ' used in the drop statements, returns that stored value.
        e.Value = UCase(e.ListItem)
    End Sub
End Class
