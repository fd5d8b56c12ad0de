' Copies and removes records of a table named dbpath between two SQL Server Express database files
' the user picks. The browse buttons fill a source path (txtdbpath) and a destination path
' (txtddbpath). con1str and con2str turn those boxes into connection strings each time they are
' called, so a path edited later takes effect on the next query. The load buttons fill dgv1 from
' the source and dgv2 from the destination with rows whose status is 0, leaving cell 0 for the
' user's tick. Add and delete read those grid cells, so a grid must be loaded before it is acted
' on, and both end by reloading dgv2.
Imports System.Data.SqlClient
Public Class AddtoDataBase3
    ''' <summary>
    ''' Picks the source database file; con1str reads the chosen path, so loading dgv1 uses it.
    ''' </summary>
    Private Sub btnbrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrows.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtdbpath.Text = OpenFileDialog1.FileName.ToString
        End If
    End Sub

    ''' <summary>
    ''' Picks the destination database file that con2str attaches for loading dgv2, inserting and
    ''' deleting.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtddbpath.Text = OpenFileDialog1.FileName.ToString
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Both paths are required because the row comes from the source grid and is written to the
        ' destination.
        If txtdbpath.Text.Trim = "" Or txtddbpath.Text.Trim = "" Then
            MsgBox("Please add each paths", MsgBoxStyle.Information)
        ElseIf dgv1.Rows.Count = 0 Then
            MsgBox("No records to insert", MsgBoxStyle.Information)
        Else
            Dim ck As Boolean = False
            Dim rowcount As Integer
            ' Counts ticked rows in the checkbox column 0; for example, two ticked rows give
            ' rowcount 2 and stop at the "only one row" message.
            For i As Integer = 0 To dgv1.Rows.Count - 1
                If dgv1.Rows(i).Cells(0).Value = True Then
                    ck = True
                    rowcount += 1
                End If
            Next
            If ck = False Then
                MsgBox("please select one row", MsgBoxStyle.Information)
            ElseIf rowcount > 1 Then
                MsgBox("You can only select one row", MsgBoxStyle.Information)
            Else
                If MsgBox("Do you want to insert new row with existing database path?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Exactly one row is ticked here, so this loop only locates it; answering No
                    ' to the second prompt inserts nothing.
                    For i As Integer = 0 To dgv1.Rows.Count - 1
                        If dgv1.Rows(i).Cells(0).Value = True Then
                            If MsgBox("Do you want to add row?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Dim affectedrowcount As Integer
                                Using con As New SqlConnection(con2str)
                                ' Only dbpath and company (cells 1 and 2) and macid and uid (cells
                                ' 10 and 11) are copied; slno, status and the other columns are
                                ' left for the destination table to supply.
                                Dim cmd As New SqlCommand("INSERT INTO dbpath(dbpath, company,   macid, uid) values (@dbpath, @company, @macid, @uid)", con)
                                cmd.Parameters.Add("@dbpath", SqlDbType.VarChar, 750).Value = dgv1.Rows(i).Cells(1).Value
                                cmd.Parameters.Add("@company", SqlDbType.VarChar, 750).Value = dgv1.Rows(i).Cells(2).Value
                                cmd.Parameters.Add("@macid", SqlDbType.VarChar, 750).Value = dgv1.Rows(i).Cells(10).Value
                                cmd.Parameters.Add("@uid", SqlDbType.VarChar, 750).Value = dgv1.Rows(i).Cells(11).Value
                                If con.State = ConnectionState.Closed Then
                                    con.Open()
                                End If
                                affectedrowcount = cmd.ExecuteNonQuery
                                If affectedrowcount > 0 Then
                                    con.Close()
                                    MsgBox("Successfully inserted", MsgBoxStyle.Information)
                                    ' Reloads dgv2 from the destination so the inserted row
                                    ' appears, then Exit Sub leaves before the loop continues.
                                    Button3_Click(sender, e)
                                    Exit Sub
                                End If
                                End Using
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attaches the source file as a user instance of the local SQLEXPRESS server; the path is
    ''' appended as typed, without quoting.
    ''' </summary>
    Function con1str() As String
        Dim temppath As String = Me.txtdbpath.Text
        con1str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + temppath
    End Function

    ''' <summary>
    ''' The same connection string as con1str, built from the destination path box.
    ''' </summary>
    Function con2str() As String
        Dim temppath As String = Me.txtddbpath.Text
        con2str = "Data Source=.\SQLEXPRESS;Integrated Security=True;Connect Timeout=30;User Instance=True;AttachDbFilename=" + temppath
    End Function

    Private Sub AddtoDataBase3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnp1.Click
        ' The grid is cleared first so grid row i lines up with table row i as rows are appended.
        dgv1.Rows.Clear()
        If txtdbpath.Text.Trim = "" Then
            MsgBox("Please add the paths", MsgBoxStyle.Information)
        Else
            Dim dt As New DataTable
            ' The SELECT order fixes the mapping: item k goes to cell k+1, so slno lands in cell
            ' 3, which the delete handler reads, and macid and uid land in cells 10 and 11 for the
            ' insert.
            Dim da As New SqlDataAdapter("SELECT dbpath, company, slno, status, datasource, databasetype, distributertype, exicutive, machinetype, macid, uid FROM dbpath where status=0 ", con1str)
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                dgv1.Rows.Add()
                dgv1.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv1.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv1.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv1.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                dgv1.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                dgv1.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                dgv1.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                dgv1.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                dgv1.Rows(i).Cells(9).Value = dt.Rows(i).Item(8)
                dgv1.Rows(i).Cells(10).Value = dt.Rows(i).Item(9)
                dgv1.Rows(i).Cells(11).Value = dt.Rows(i).Item(10)
            Next
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnp2.Click
        ' Mirrors the source loader for the destination; the insert and delete handlers also call
        ' it to refresh dgv2.
        dgv2.Rows.Clear()
        If txtddbpath.Text.Trim = "" Then
            MsgBox("Please add the paths", MsgBoxStyle.Information)
        Else
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("SELECT dbpath, company, slno, status, datasource, databasetype, distributertype, exicutive, machinetype, macid, uid FROM dbpath where status=0 ", con2str)
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                dgv2.Rows.Add()
                dgv2.Rows(i).Cells(1).Value = dt.Rows(i).Item(0)
                dgv2.Rows(i).Cells(2).Value = dt.Rows(i).Item(1)
                dgv2.Rows(i).Cells(3).Value = dt.Rows(i).Item(2)
                dgv2.Rows(i).Cells(4).Value = dt.Rows(i).Item(3)
                dgv2.Rows(i).Cells(5).Value = dt.Rows(i).Item(4)
                dgv2.Rows(i).Cells(6).Value = dt.Rows(i).Item(5)
                dgv2.Rows(i).Cells(7).Value = dt.Rows(i).Item(6)
                dgv2.Rows(i).Cells(8).Value = dt.Rows(i).Item(7)
                dgv2.Rows(i).Cells(9).Value = dt.Rows(i).Item(8)
                dgv2.Rows(i).Cells(10).Value = dt.Rows(i).Item(9)
                dgv2.Rows(i).Cells(11).Value = dt.Rows(i).Item(10)
            Next
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' Unlike insert, only the destination path is needed, since rows are removed from the
        ' destination alone.
        If txtddbpath.Text.Trim = "" Then
            MsgBox("Please add each paths", MsgBoxStyle.Information)
        ElseIf dgv2.Rows.Count = 0 Then
            MsgBox("No records to delete", MsgBoxStyle.Information)
        Else
            Dim ck As Boolean = False
            Dim rowcount As Integer
            ' Any number of ticked rows is accepted here; rowcount is only shown in the
            ' confirmation prompt.
            For i As Integer = 0 To dgv2.Rows.Count - 1
                If dgv2.Rows(i).Cells(0).Value = True Then
                    ck = True
                    rowcount += 1
                End If
            Next
            If ck = False Then
                MsgBox("please select one row", MsgBoxStyle.Information)
            Else
                If MsgBox("Do you want to delete " & rowcount & "  row(s) ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' One connection, opened at the first ticked row, serves every delete;
                    ' affectedrowcount sums the rows each command removed, for example 3 when
                    ' three ticked rows each match one slno.
                    Using con As New SqlConnection(con2str)
                    Dim affectedrowcount As Integer
                    For i As Integer = 0 To dgv2.Rows.Count - 1
                        If dgv2.Rows(i).Cells(0).Value = True Then
                            Dim cmd As New SqlCommand("delete from dbpath where slno=@slno", con)
                            ' The key is taken from cell 3, where the loader placed slno, and is
                            ' sent as a VarChar parameter.
                            cmd.Parameters.Add("@slno", SqlDbType.VarChar, 750).Value = dgv2.Rows(i).Cells(3).Value
                            If con.State = ConnectionState.Closed Then
                                con.Open()
                            End If
                            affectedrowcount += cmd.ExecuteNonQuery
                        End If
                    Next
                    ' dgv2 is reloaded only when at least one row was actually deleted.
                    If affectedrowcount > 0 Then
                        con.Close()
                        MsgBox("Successfully Deleted", MsgBoxStyle.Information)
                        Button3_Click(sender, e)
                    Else
                    End If
                    End Using
                Else
                End If
            End If
        End If
    End Sub
End Class
