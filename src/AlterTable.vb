Imports System.Data.SqlClient
''' <summary>
''' Alter Db Tables (Settings): brings an older company database up to the columns the program
''' uses but the first CREATE statements lack, adding each one that is missing (existing rows get
''' its default), and makes terms_and_conditions where there is none. Each step is listed in
''' lstResult. copyclick pushes the customer and service tables to the online copy through
''' ProgressBackgroundForOnline.onlinecopy; its callers never show this form.
''' </summary>
Public Class AlterTable
    Dim con As New connectionclass

    ''' <summary>
    ''' Table, column, type, and the value existing rows take ("" leaves them NULL).
    ''' </summary>
    Private ReadOnly NewColumns As String(,) = {
        {"COMPANYMASTER", "onlinecon", "varchar(250)", "''"},
        {"COMPANYMASTER", "machine", "int", "0"},
        {"COMPANYMASTER", "spare", "int", "0"},
        {"COMPANYMASTER", "one_inv", "varchar(100)", "'NO'"},
        {"COMPANYMASTER", "start_inv", "float", "0"},
        {"COMPANYMASTER", "NEWCONNECTION", "varchar(2200)", ""},
        {"machine_stock", "refno", "varchar(500)", ""},
        {"machine_sale_details", "cess", "money", "0"},
        {"spares_sales_master", "cess", "money", "0"},
        {"spares_sales_details", "cess", "money", "0"},
        {"form8bilmaster", "STATE", "varchar(300)", ""},
        {"form8bilmaster", "STATE_CODE", "varchar(50)", ""},
        {"stamping_details", "new_lmo", "varchar(500)", ""},
        {"stamping_details", "new_panchayath", "varchar(500)", ""},
        {"stamping_details", "new_lmoregion", "varchar(500)", ""}}

    Private Function Exists(ByVal cn As SqlConnection, ByVal table As String, Optional ByVal column As String = "") As Boolean
        Dim cmd As SqlCommand
        If column = "" Then
            cmd = New SqlCommand("select count(*) from information_schema.tables where upper(table_name)=upper(@table)", cn)
        Else
            cmd = New SqlCommand("select count(*) from information_schema.columns where upper(table_name)=upper(@table) and upper(column_name)=upper(@column)", cn)
            cmd.Parameters.Add("@column", SqlDbType.VarChar, 250).Value = column
        End If
        cmd.Parameters.Add("@table", SqlDbType.VarChar, 250).Value = table
        Return cmd.ExecuteScalar > 0
    End Function

    Private Sub btnAlter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlter.Click
        lstResult.Items.Clear()
        Dim cn As New SqlConnection(con.dupconstr)
        Try
            cn.Open()
            If Not Exists(cn, "terms_and_conditions") Then
                Dim cmd As New SqlCommand("CREATE TABLE [dbo].[terms_and_conditions]([slno] [bigint] IDENTITY(1,1) NOT NULL,[compid] [varchar](200) NULL,[condition] [varchar](1500) NULL,[t2] [varchar](200) NULL,[t3] [varchar](200) NULL,[t4] [varchar](200) NULL,[t5] [varchar](200) NULL,[terms] [varchar](200) NULL,[status] [bit] NULL CONSTRAINT [DF_terms_and_conditions_status] DEFAULT (0)) ON [PRIMARY]", cn)
                cmd.ExecuteNonQuery()
                lstResult.Items.Add("terms_and_conditions created")
            End If
            For i As Integer = 0 To NewColumns.GetUpperBound(0)
                Dim table As String = NewColumns(i, 0)
                Dim column As String = NewColumns(i, 1)
                Dim value As String = NewColumns(i, 3)
                If Not Exists(cn, table) Then
                    lstResult.Items.Add(table & " : table not found")
                ElseIf Exists(cn, table, column) Then
                    lstResult.Items.Add(table & "." & column & " : up to date")
                Else
                    Dim cmd As New SqlCommand("alter table [" & table & "] add [" & column & "] " & NewColumns(i, 2) & IIf(value = "", "", " default (" & value & ")"), cn)
                    cmd.ExecuteNonQuery()
                    If value <> "" Then
                        cmd = New SqlCommand("update [" & table & "] set [" & column & "]=" & value & " where [" & column & "] is null", cn)
                        cmd.ExecuteNonQuery()
                    End If
                    lstResult.Items.Add(table & "." & column & " : added")
                End If
            Next
            cn.Close()
            MsgBox("Database tables are up to date", MsgBoxStyle.Information, "Alter Db Tables")
        Catch ex As SqlException
            cn.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The tables ProgressBackgroundForOnline copies, in its order. Runs after its callers have
    ''' committed, so a failure only shows its message.
    ''' </summary>
    Public Sub copyclick(Optional ByVal formname As String = "")
        Dim online As New ProgressBackgroundForOnline
        Try
            For Each tablename As String In New String() {"customer_records", "machine_history", "Stamping_details", "service_details", "servicemaster", "sevicespare_details", "complaint_records", "eng_stock", "SERVICE_ENGINEER_DETAILS"}
                online.onlinecopy(tablename)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        online.Dispose()
    End Sub
End Class
