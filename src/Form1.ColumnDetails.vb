' Compares one table's column definitions between two SQL Server databases, reached through
' con1str and con2str, by reading INFORMATION_SCHEMA.COLUMNS from each. Results go into the form's
' list controls: lst1 holds the first database's rows, lst2 the second's, and lst3 the
' differences, while txtTbl shows the table name. Each function returns 1 when lst3 ends up
' non-empty. Each first compares column counts, and compares per-column details only when the
' counts match. The lists are cleared and refilled on every call, so they always reflect the most
' recent call, and UpdateNullValues simply reuses UpdateDefaultValues.
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports System.Net.NetworkInformation
Imports System.Net.Mail
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.SuperGrid
Imports DevComponents.Editors
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Returns 1 when the table's column count differs between the two databases, or when the
    ''' counts match but any column's type, length, precision or scale differs. Otherwise it returns
    ''' 0, and a message box reports any error.
    ''' </summary>
    Private Function UpdateDataTypes(ByVal TableName As String) As Integer
        Try
            txtTbl.Text = TableName
            ' The result is set to 1 only at the very end, so an exception after this point leaves
            ' 0, even if lst3 was partly filled.
            UpdateDataTypes = 0
            Dim adp1, adp2 As SqlDataAdapter
            Dim dt1 As DataTable = New DataTable()
            Dim dt2 As DataTable = New DataTable()
            Dim dt4 As DataTable = New DataTable()
            ' Only the row counts of dt1 and dt2 decide the branch below. The filter matches on
            ' table name only, so every schema holding a table of that name contributes rows.
            adp1 = New SqlDataAdapter("select column_name,data_type from information_schema.columns where table_name=@table_name order by ordinal_position ", con1str)
            adp1.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            adp1.Fill(dt1)
            adp2 = New SqlDataAdapter("select column_name,data_type from information_schema.columns where table_name=@table_name order by ordinal_position", con2str)
            adp2.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            adp2.Fill(dt2)
            Dim FlgCh As Integer = 0
            Dim ColStrList As String = ""
            If dt1.Rows.Count <> dt2.Rows.Count Then
                Dim iUp As Integer
                lst1.Items.Clear()
                lst2.Items.Clear()
                For iUp = 0 To dt1.Rows.Count - 1
                    lst1.Items.Add(UCase(dt1.Rows(iUp)(0)))
                Next
                For iDw = 0 To dt2.Rows.Count - 1
                    lst2.Items.Add(UCase(dt2.Rows(iDw)(0)))
                    ' Doubling single quotes turns each name into a valid SQL string literal for
                    ' the NOT IN list built below.
                    ColStrList += "'" & dt2.Rows(iDw)(0).ToString().Replace("'", "''") & "',"
                Next
                MsgBox("following Columns does not exist in " & TableName & " Please Add all columns ")
                FlgCh = 1
                lst3.Items.Clear()
                lst4.Items.Clear()
                ColStrList = ColStrList.Trim
                ' Drops the trailing comma, so "'ID','NAME'," becomes "'ID','NAME'". If the second
                ' database returned no columns, Len is 0 and Mid gets a length of -1, which raises
                ' an ArgumentException that ends in the Catch.
                ColStrList = Mid(ColStrList, 1, Len(ColStrList) - 1)
                txtTbl.Text = TableName
                ' Lists only columns of the first database that the second lacks; columns found
                ' only in the second database never reach lst3. This NOT IN match uses the
                ' server's collation, not UCase.
                Dim AdpChkMis As SqlDataAdapter = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name and column_name not in (" & ColStrList & ") order by 1", con1str)
                AdpChkMis.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                AdpChkMis.Fill(dt4)
                For i As Integer = 0 To dt4.Rows.Count - 1
                    lst3.Items.Add(UCase(dt4.Rows(i)(0)))
                Next

            Else
                lst1.Items.Clear()
                lst2.Items.Clear()
                lst3.Items.Clear()
                lst4.Items.Clear()
                Dim Dt6 As DataTable = New DataTable()
                Dim Adp6 As SqlDataAdapter
                ' dt2 is reused for the detail query. Without dropping its columns, Fill would
                ' keep column_name and data_type in their old positions, and the index-based reads
                ' below would pick up the wrong fields.
                dt2.Rows.Clear()
                dt2.Columns.Clear()

                ' Both sides are sorted by column_name so that row i of each database describes
                ' the same column whenever the names agree.
                Adp6 = New SqlDataAdapter("select column_name,character_maximum_length,data_type,numeric_precision,numeric_scale from information_schema.columns where table_name=@table_name order by column_name ", con1str)
                Adp6.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                Adp6.Fill(dt2)
                Dim Adp7 As SqlDataAdapter
                Adp7 = New SqlDataAdapter("select column_name,character_maximum_length,data_type,numeric_precision,numeric_scale from information_schema.columns where table_name=@table_name order by column_name ", con2str)
                Adp7.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                Adp7.Fill(Dt6)

                For iUp As Integer = 0 To dt2.Rows.Count - 1
                    ' Each entry is name, data_type, max length, precision, scale. Note that the
                    ' field order differs from the SELECT order.
                    lst1.Items.Add(dt2.Rows(iUp)(0) & "," & dt2.Rows(iUp)(2) & "," & dt2.Rows(iUp)(1) & "," & dt2.Rows(iUp)(3) & "," & dt2.Rows(iUp)(4))
                Next
                For iDw As Integer = 0 To Dt6.Rows.Count - 1
                    lst2.Items.Add(Dt6.Rows(iDw)(0) & "," & Dt6.Rows(iDw)(2) & "," & Dt6.Rows(iDw)(1) & "," & Dt6.Rows(iDw)(3) & "," & Dt6.Rows(iDw)(4))
                Next
                lst3.Items.Clear()
                lst4.Items.Clear()
                For icm As Integer = 0 To lst1.Items.Count - 1
                    ' Equal counts keep icm within lst2's range. Pairing is by position, so a
                    ' column with a different name on one side shows up here as a mismatch. For
                    ' example, a column typed int in one database and bigint in the other yields
                    ' different strings, so the first database's entry is added to lst3.
                    If UCase(lst1.Items(icm)) <> UCase(lst2.Items(icm)) Then
                        lst3.Items.Add(UCase(lst1.Items(icm)))
                    Else

                    End If
                Next

            End If
            ' lst3 is filled only by the branch that ran, and it was cleared in both branches, so
            ' this tests the current comparison only.
            If lst3.Items.Count > 0 Then
                UpdateDataTypes = 1
            Else

                UpdateDataTypes = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' Same flow as UpdateDataTypes, but the equal-count branch compares column defaults (or the
    ''' information_schema column named by Compared). No value is set before the Try, so on error
    ''' the result is the Integer default of 0.
    ''' </summary>
    Private Function UpdateDefaultValues(ByVal TableName As String, Optional ByVal Compared As String = "column_default") As Integer
        Try
            txtTbl.Text = TableName
            Dim adp1, adp2 As SqlDataAdapter
            Dim dt1 As DataTable = New DataTable()
            Dim dt2 As DataTable = New DataTable()
            Dim dt4 As DataTable = New DataTable()
            adp1 = New SqlDataAdapter("select column_name,data_type from information_schema.columns where table_name=@table_name order by ordinal_position ", con1str)
            adp1.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            adp1.Fill(dt1)
            adp2 = New SqlDataAdapter("select column_name,data_type from information_schema.columns where table_name=@table_name order by ordinal_position", con2str)
            adp2.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            adp2.Fill(dt2)
            Dim FlgCh As Integer = 0
            Dim ColStrList As String = ""
            If dt1.Rows.Count <> dt2.Rows.Count Then
                Dim iUp As Integer
                lst1.Items.Clear()
                lst2.Items.Clear()
                For iUp = 0 To dt1.Rows.Count - 1
                    lst1.Items.Add(UCase(dt1.Rows(iUp)(0)))
                Next
                For iDw = 0 To dt2.Rows.Count - 1
                    lst2.Items.Add(UCase(dt2.Rows(iDw)(0)))
                    ColStrList += "'" & dt2.Rows(iDw)(0).ToString().Replace("'", "''") & "',"
                Next
                MsgBox("following Columns does not exist in " & TableName & " Please Add all columns ")
                FlgCh = 1
                lst3.Items.Clear()
                lst4.Items.Clear()
                ColStrList = ColStrList.Trim
                ColStrList = Mid(ColStrList, 1, Len(ColStrList) - 1)
                txtTbl.Text = TableName
                Dim AdpChkMis As SqlDataAdapter = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name and column_name not in (" & ColStrList & ") order by 1", con1str)
                AdpChkMis.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                AdpChkMis.Fill(dt4)
                For i As Integer = 0 To dt4.Rows.Count - 1
                    lst3.Items.Add(UCase(dt4.Rows(i)(0)))
                Next

            Else
                lst1.Items.Clear()
                lst2.Items.Clear()
                lst3.Items.Clear()
                lst4.Items.Clear()
                Dim Dt6 As DataTable = New DataTable()
                Dim Adp6 As SqlDataAdapter
                dt2.Rows.Clear()
                dt2.Columns.Clear()

                ' Compared is placed into the SQL as a column name, so each entry becomes name,
                ' data_type and that column's value.
                Adp6 = New SqlDataAdapter("select column_name,data_type," & Compared & " from information_schema.columns where table_name=@table_name order by column_name ", con1str)
                Adp6.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                Adp6.Fill(dt2)
                Dim Adp7 As SqlDataAdapter
                Adp7 = New SqlDataAdapter("select column_name,data_type," & Compared & " from information_schema.columns where table_name=@table_name order by column_name ", con2str)
                Adp7.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                Adp7.Fill(Dt6)

                For iUp As Integer = 0 To dt2.Rows.Count - 1
                    lst1.Items.Add(dt2.Rows(iUp)(0) & "," & dt2.Rows(iUp)(1) & "," & dt2.Rows(iUp)(2))
                Next
                For iDw As Integer = 0 To Dt6.Rows.Count - 1
                    lst2.Items.Add(Dt6.Rows(iDw)(0) & "," & Dt6.Rows(iDw)(1) & "," & Dt6.Rows(iDw)(2))
                Next
                lst3.Items.Clear()
                lst4.Items.Clear()
                ' The comparison is again positional and case-insensitive. For example, a default
                ' of (0) against (1) on the same column makes the strings differ.
                For icm As Integer = 0 To lst1.Items.Count - 1
                    If UCase(lst1.Items(icm)) <> UCase(lst2.Items(icm)) Then
                        lst3.Items.Add(UCase(lst1.Items(icm)))
                    Else

                    End If
                Next

            End If
            If lst3.Items.Count > 0 Then
                UpdateDefaultValues = 1
            Else
                UpdateDefaultValues = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' UpdateDefaultValues' flow, comparing whether each column allows NULL (is_nullable).
    ''' </summary>
    Private Function UpdateNullValues(ByVal TableName As String) As Integer
        ' information_schema.columns reports is_nullable as YES or NO, so each list entry ends in
        ' one of those.
        Return UpdateDefaultValues(TableName, "is_nullable")
    End Function
End Class
