' Compares the schemas of two SQL Server databases, with con1str as the source and con2str as the
' destination, and copies missing tables and columns across. FetchTables fills lst1 and lst2 with
' each side's table names, lst3 with source-only tables and lst4 with destination-only tables.
' AddTable and CopyColumn rebuild a source table or column in the destination from
' INFORMATION_SCHEMA metadata. FetchTablesColumn and FetchTablesDataTypes walk the source tables
' and stop at the first table whose per-table check returns 1. That table's differences are left
' in the list boxes and txtTbl. Every method catches its own exceptions and shows them in a
' MsgBox, so a failing function returns 0.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.PowerPacks
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class Form1
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Lists both databases' tables and sets btnTblDel. The list boxes are appended to, not
    ''' cleared, so a repeat call adds a second copy of each name.
    ''' </summary>
    Private Sub FetchTables()
        Try
            Dim tbl1 As DataTable = New DataTable
            Dim tbl2 As DataTable = New DataTable
            Dim tbl3 As DataTable = New DataTable
            Dim a1 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con1str)

            a1.Fill(tbl1)

            Dim a2 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con2str)

            a2.Fill(tbl2)
            ' Names are upper-cased only for display. The existence checks below use the raw names
            ' from the DataTables.
            For i As Integer = 0 To tbl1.Rows.Count - 1
                Me.lst1.Items.Add(UCase(tbl1.Rows(i)(0)))

            Next
            For i As Integer = 0 To tbl2.Rows.Count - 1
                Me.lst2.Items.Add(UCase(tbl2.Rows(i)(0)))
            Next

            Dim con2 As SqlConnection = New SqlConnection(con2str)
            If con2.State = ConnectionState.Closed Then con2.Open()


            ' Each source table gets its own lookup in the destination. A name that comes back
            ' with no row there is source-only and goes to lst3.
            For i As Integer = 0 To tbl1.Rows.Count - 1
                Dim cmd2 As SqlCommand = New SqlCommand("select table_name from information_schema.tables where table_name=@table_name", con2)
                cmd2.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = tbl1.Rows(i).Item(0)
                Dim id2 As Object = cmd2.ExecuteScalar

                ' ExecuteScalar returns Nothing when the query yields no row, which marks a table
                ' missing on the other side.
                If id2 = Nothing Then
                    Me.lst3.Items.Add(UCase(tbl1.Rows(i)(0)))
                End If

            Next
            Dim con1 As SqlConnection = New SqlConnection(con1str)
            If con1.State = ConnectionState.Closed Then con1.Open()
            ' The button is disabled first so that it ends enabled only when the loop below finds
            ' at least one destination-only table.
            btnTblDel.Enabled = False

            For i As Integer = 0 To tbl2.Rows.Count - 1
                Dim cmd1 As SqlCommand = New SqlCommand("select table_name from information_schema.tables where table_name=@table_name", con1)
                cmd1.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = tbl2.Rows(i).Item(0)
                Dim Id As Object = cmd1.ExecuteScalar

                If Id = Nothing Then
                    Me.lst4.Items.Add(UCase(tbl2.Rows(i)(0)))
                    btnTblDel.Enabled = True
                End If

            Next

            con2.Close()
            con2.Dispose()
            con1.Close()
            con1.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Creates TableName in the destination with the source's column names and types. Nullability,
    ''' defaults and keys are not copied. The result is the CREATE TABLE's ExecuteNonQuery value,
    ''' which for DDL is not a row count, or 0 after a caught error.
    ''' </summary>
    Private Function AddTable(ByVal TableName As String) As Integer

        Dim con1 As SqlConnection = Nothing
        Dim con2 As SqlConnection = Nothing
        Try

            Dim constr As String = ""
            Dim a1 As SqlDataAdapter
            Dim colname, coltype, Nullable As String
            Dim PrimaryKey As String
            Dim collen, numericprecision, numericscale As String
            con1 = New SqlConnection(con1str)
            con2 = New SqlConnection(con2str)
            Dim sno, IsIDentity As Object

            con1.Open()
            con2.Open()


            ' There is no ORDER BY, so the destination column order follows whatever order the
            ' server returns the rows in.
            a1 = New SqlDataAdapter("select column_name,character_maximum_length,data_type,numeric_precision,numeric_scale from information_schema.columns where table_name=@TableName ", con1)
            a1.SelectCommand.Parameters.Add("@TableName", SqlDbType.VarChar, 500).Value = TableName

            Dim dt As DataTable = New DataTable
            a1.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                colname = dt.Rows(i).Item(0).ToString
                ' Val turns a NULL length, read here as an empty string, into 0. SQL Server
                ' reports -1 for MAX types, and that value is kept as the string "-1" for the
                ' check below.
                collen = Val(dt.Rows(i).Item(1).ToString)
                coltype = dt.Rows(i).Item(2).ToString
                numericprecision = Val(dt.Rows(i).Item(3).ToString)
                numericscale = dt.Rows(i).Item(4).ToString

                ' Each case yields a type plus a trailing comma. For example, nvarchar with length
                ' -1 becomes "nvarchar (max),", and decimal 18,2 becomes "decimal(18,2),".
                Select Case coltype
                    Case "char"
                        Nullable = "char" & " " & "(" & collen & ")" & ","
                    Case "varchar", "nvarchar"
                        Nullable = coltype & " " & "(" & If(collen = "-1", "max", collen) & ")" & ","
                    Case "numeric"
                        Nullable = "numeric" & "(" & numericprecision & "," & numericscale & ")" & ","


                    Case "decimal"
                        Nullable = "decimal" & "(" & numericprecision & "," & numericscale & ")" & ","

                    Case "datetime"
                        Nullable = "datetime" & ","
                    Case "int"
                        Nullable = "int" & ","
                    Case Else
                        ' Other types are written bare, with no length or precision. This case
                        ' ends in ", ", and the Trim below absorbs that extra space.
                        Nullable = coltype.ToString & ", "

                End Select

                constr = constr & "[" & colname.Replace("]", "]]") & "]" & " " & Nullable
            Next
            constr = Trim(constr)
            ' Trimming first guarantees the last character is the comma, so one character is cut.
            ' "[id] int,[name] varchar (50)," becomes "[id] int,[name] varchar (50)".
            constr = Mid(Trim(constr), 1, Len(constr) - 1)

            ' Doubling "]" keeps a name containing a closing bracket inside its bracket quoting.
            Dim cmd1 As SqlCommand = New SqlCommand("CREATE TABLE [" & TableName.Replace("]", "]]") & "](" & constr & ")", con2)
            sno = cmd1.ExecuteNonQuery


            Dim dt2 As DataTable = New DataTable

            ' CREATE TABLE above copied the identity column as a plain column. This query finds it
            ' in the source, and only the first row returned is used.
            Dim a2 As SqlDataAdapter = New SqlDataAdapter("select column_name,data_type from information_schema.columns where table_name=@TableName  and columnproperty(object_id(@TableName),column_name,'IsIdentity')=1", con1str)
            a2.SelectCommand.Parameters.Add("@TableName", SqlDbType.VarChar, 500).Value = TableName

            a2.Fill(dt2)
            Dim col, dtype As String
            col = ""
            dtype = ""
            If dt2.Rows.Count > 0 Then
                col = dt2.Rows(0).Item(0)
                dtype = dt2.Rows(0).Item(1)
            End If
            If col <> "" Then
                ' The plain column is dropped and re-added as IDENTITY(1,1), so it moves to the
                ' end of the table and always gets seed 1 and increment 1, whatever the source's
                ' settings.
                Dim cmd As SqlCommand = New SqlCommand("alter table [" & TableName.Replace("]", "]]") & "] drop column [" & col.Replace("]", "]]") & "]", con2)
                cmd.ExecuteNonQuery()

                Dim cmd3 As SqlCommand = New SqlCommand("alter table [" & TableName.Replace("]", "]]") & "]  add [" & col.Replace("]", "]]") & "]" & dtype & " IDENTITY(1,1)", con2)
                cmd3.ExecuteNonQuery()
            End If

            ' Only a table named exactly USERS gets a fixed SuperAdmin row, with UserID -1 and
            ' every right flag set to 1.
            If TableName = "USERS" Then
                Dim cmd4 As SqlCommand = New SqlCommand("INSERT INTO [USERS]([UserID],[username],[password],[RIGHT_MST_ADD],[RIGHT_MST_MOD],[RIGHT_MST_DEL],[RIGHT_TRN_ADD],[RIGHT_TRN_MOD],[RIGHT_TRN_DEL],[ADMIN],[VIEW_SHORTCUT])VALUES(-1,'SuperAdmin','1',1,1,1,1,1,1,1,1)", con2)
                cmd4.ExecuteNonQuery()
            End If

            con2.Close()
            con1.Close()
            con2.Dispose()
            con1.Dispose()



            Return sno


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        Finally
            ' The Finally disposes both connections on the success path and after a caught error.
            ' Disposing again after the explicit Close/Dispose above has no further effect.
            If con2 IsNot Nothing Then con2.Dispose()
            If con1 IsNot Nothing Then con1.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Gives the destination's TableName the source's ColumnName with the source's type and size:
    ''' added when the destination lacks it, otherwise altered to that type. Types are written as
    ''' AddTable writes them.
    ''' </summary>
    Private Function CopyColumn(ByVal TableName As String, ByVal ColumnName As String) As Integer
        Try
            Dim dt As DataTable = New DataTable
            Dim a1 As SqlDataAdapter = New SqlDataAdapter("select data_type,character_maximum_length,numeric_precision,numeric_scale from information_schema.columns where table_name=@TableName and column_name=@ColumnName", con1str)
            a1.SelectCommand.Parameters.Add("@TableName", SqlDbType.VarChar, 500).Value = TableName
            a1.SelectCommand.Parameters.Add("@ColumnName", SqlDbType.VarChar, 500).Value = ColumnName
            a1.Fill(dt)
            ' A column absent from the source returns 0 without touching the destination.
            If dt.Rows.Count = 0 Then Return 0
            Dim coltype As String = dt.Rows(0).Item(0).ToString
            Select Case coltype
                Case "char", "varchar", "nvarchar"
                    ' Val(...) = -1 maps a MAX length to "max". For example, nvarchar with length
                    ' -1 becomes nvarchar(max), and varchar 50 becomes varchar(50).
                    coltype = coltype & "(" & If(Val(dt.Rows(0).Item(1).ToString) = -1, "max", Val(dt.Rows(0).Item(1).ToString)) & ")"
                Case "numeric", "decimal"
                    coltype = coltype & "(" & Val(dt.Rows(0).Item(2).ToString) & "," & Val(dt.Rows(0).Item(3).ToString) & ")"
            End Select
            Dim con2 As SqlConnection = New SqlConnection(con2str)
            con2.Open()
            Dim cmd As SqlCommand = New SqlCommand("select count(*) from information_schema.columns where table_name=@TableName and column_name=@ColumnName", con2)
            cmd.Parameters.Add("@TableName", SqlDbType.VarChar, 500).Value = TableName
            cmd.Parameters.Add("@ColumnName", SqlDbType.VarChar, 500).Value = ColumnName
            ' A count above zero means the destination already has the column, so it is altered.
            ' Otherwise it is added.
            Dim verb As String = IIf(cmd.ExecuteScalar > 0, " alter column ", " add ")
            cmd = New SqlCommand("alter table [" & TableName.Replace("]", "]]") & "]" & verb & "[" & ColumnName.Replace("]", "]]") & "] " & coltype, con2)
            ' The return value is the ALTER's ExecuteNonQuery result. After a caught exception the
            ' function returns 0.
            CopyColumn = cmd.ExecuteNonQuery
            con2.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' Runs the column check table by table, but only when both databases have the same number of
    ''' tables. Names are not compared at this step.
    ''' </summary>
    Private Sub FetchTablesColumn()
        Try

            Dim t1 As DataTable = New DataTable
            Dim t2 As DataTable = New DataTable
            Dim t3 As DataTable = New DataTable

            Dim a1 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con1str)

            a1.Fill(t1)

            Dim a2 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con2str)

            a2.Fill(t2)

            If t1.Rows.Count <> t2.Rows.Count Then
                MsgBox("Please add all tables to destination table", MsgBoxStyle.Information)
                Exit Sub
            End If


            For i As Integer = 0 To t1.Rows.Count - 1

                ' UpdateColumns returns 1 for a mismatched table. Stopping here leaves that
                ' table's differences on screen.
                Dim x = UpdateColumns(t1.Rows(i).Item(0))

                If x = 1 Then
                    Exit Sub
                End If


            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same table-count check as FetchTablesColumn, then runs one of three per-table
    ''' updates, chosen by whichever radio button is checked.
    ''' </summary>
    Private Sub FetchTablesDataTypes()
        Try

            Dim t1 As DataTable = New DataTable
            Dim t2 As DataTable = New DataTable
            Dim t3 As DataTable = New DataTable

            Dim a1 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con1str)

            a1.Fill(t1)

            Dim a2 As SqlDataAdapter = New SqlDataAdapter("select table_name from information_schema.tables order by 1", con2str)

            a2.Fill(t2)

            If t1.Rows.Count <> t2.Rows.Count Then
                MsgBox("Please add all tables to destination table", MsgBoxStyle.Information)
                Exit Sub
            End If


            For i As Integer = 0 To t1.Rows.Count - 1

                ' The radio buttons are read again for each table. If none is checked, the loop
                ' runs without calling anything.
                If rbDataType.Checked = True Then
                    Dim x = UpdateDataTypes(t1.Rows(i).Item(0))
                    If x = 1 Then
                        Exit Sub
                    End If
                ElseIf rbDefault.Checked = True Then
                    Dim x = UpdateDefaultValues(t1.Rows(i).Item(0))
                    If x = 1 Then
                        Exit Sub
                    End If

                ElseIf rbNull.Checked = True Then
                    Dim x = UpdateNullValues(t1.Rows(i).Item(0))
                    If x = 1 Then
                        Exit Sub
                    End If

                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try

    End Sub
    ''' <summary>
    ''' Returns 1 when the two sides' column counts differ, after filling the lists with the
    ''' differences, and returns 0 otherwise. Only counts are compared, so equal counts with
    ''' different names return 0.
    ''' </summary>
    Private Function UpdateColumns(ByVal TableName As String) As Integer
        Try
            Dim a1 As SqlDataAdapter
            Dim a2 As SqlDataAdapter
            Dim Cnt As Integer = 0
            Dim CMDTEXT_Middle, CMDTEXT_Insertion As String
            Dim B1, B2, C1, C2 As SqlDataAdapter
            Dim dt1 As DataTable = New DataTable
            Dim dt2 As DataTable = New DataTable
            Dim dt3 As DataTable = New DataTable
            Dim dt4 As DataTable = New DataTable

            a1 = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name order by ordinal_position ", con1str)
            a1.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            a1.Fill(dt1)

            a2 = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name order by ordinal_position", con2str)
            a2.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
            a2.Fill(dt2)
            Dim Cnt1 = 0
            CMDTEXT_Insertion = ""
            CMDTEXT_Middle = ""

            If dt1.Rows.Count <> dt2.Rows.Count Then
                For i As Integer = 0 To dt1.Rows.Count - 1

                    Me.lst1.Items.Add(UCase(dt1.Rows(i).Item(0)))
                    ' Builds a quoted list such as 'id','name', for a NOT IN clause. Embedded
                    ' single quotes are doubled.
                    CMDTEXT_Middle = CMDTEXT_Middle + ("'" & dt1.Rows(i).Item(0).ToString.Replace("'", "''") & "',")
                Next

                For i As Integer = 0 To dt2.Rows.Count - 1

                    Me.lst2.Items.Add(UCase(dt2.Rows(i).Item(0)))
                    CMDTEXT_Insertion = CMDTEXT_Insertion + ("'" & dt2.Rows(i).Item(0).ToString.Replace("'", "''") & "',")
                Next
                MsgBox("following Columns does not exist in " & TableName)

                Cnt1 = 1
                Me.lst3.Items.Clear()
                Me.lst4.Items.Clear()
                ' Each list ends with a comma, and one character is cut from it. The cut needs at
                ' least one column on that side, or Mid is given a negative length and the Catch
                ' handles it.
                CMDTEXT_Insertion = CMDTEXT_Insertion.Trim()
                CMDTEXT_Insertion = Mid(CMDTEXT_Insertion, 1, Len(CMDTEXT_Insertion) - 1)
                CMDTEXT_Middle = CMDTEXT_Middle.Trim()
                CMDTEXT_Middle = Mid(CMDTEXT_Middle, 1, Len(CMDTEXT_Middle) - 1)
                Me.txtTbl.Text = TableName

                ' Source columns missing from the destination's list go to lst3. Example: source
                ' id,name,age against destination id,name gives AGE.
                B1 = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name and column_name not in (" + CMDTEXT_Insertion + ") order by 1", con1str)
                B1.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                B1.Fill(dt3)

                For i As Integer = 0 To dt3.Rows.Count - 1

                    Me.lst3.Items.Add(UCase(dt3.Rows(i).Item(0)))
                Next
                ' This is the reverse check. Destination columns not found in the source list go
                ' to lst4, and btnColDel is enabled only when at least one is found.
                C1 = New SqlDataAdapter("select column_name from information_schema.columns where table_name=@table_name and column_name not in (" + CMDTEXT_Middle + ") order by 1", con2str)
                C1.SelectCommand.Parameters.Add("@table_name", SqlDbType.VarChar, 500).Value = TableName
                C1.Fill(dt4)

                For i As Integer = 0 To dt4.Rows.Count - 1

                    Me.lst4.Items.Add(UCase(dt4.Rows(i).Item(0)))
                    btnColDel.Enabled = True
                Next
            Else
                ' Matching counts clear all four lists, so the screen shows nothing for this
                ' table.
                lst1.Items.Clear()
                lst2.Items.Clear()
                lst3.Items.Clear()
                lst4.Items.Clear()
            End If
            Return Cnt1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try

    End Function
End Class
