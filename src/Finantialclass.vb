' Data-access methods for the Financialyearsettings table, each running one parameterized
' statement or query over the shared CON.dupcon connection. Each method opens that connection only
' when it is closed and closes it before returning, so the calls do not depend on one another's
' order. No method here deletes a row: delete_dup sets status=1, and every read, as well as
' modify_dup, filters on status=0 so that only live rows count. duplication_dup and
' duplication_dup1 report whether a live row already has the same fYear and tyear pair.
Imports System.Data
Imports System.Data.SqlClient
Public Class Finantialclass
    Dim CON As New connectionclass
#Region "FINANTIAL YEAR SETTINGS"
    Public Function insert_dup(ByVal fyear As Date, ByVal tyear As Date) As Integer
        Dim Cmd As New SqlCommand("Insert into Financialyearsettings(fYear,tyear) Values(@fYear,@tyear)", CON.dupcon)
        Cmd.Parameters.Add("@fYear", SqlDbType.DateTime, 500).Value = fyear
        Cmd.Parameters.Add("@tyear", SqlDbType.DateTime, 500).Value = tyear
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        ' Returns the number of rows affected, which is 1 when the insert succeeds.
        insert_dup = Cmd.ExecuteNonQuery()
        CON.dupcon.Close()
    End Function
    Public Function modify_dup(ByVal fyear As Date, ByVal tyear As Date, ByVal slno As Integer) As Integer
        ' The status=0 condition means an already deleted row is not changed. For example, calling
        ' this with slno 5 after delete_dup(5) returns 0.
        Dim Cmd As New SqlCommand("Update Financialyearsettings set tyear=@tyear,fYear=@fYear where slno=@slno and status=0", CON.dupcon)
        Cmd.Parameters.Add("@fYear", SqlDbType.DateTime, 500).Value = fyear
        Cmd.Parameters.Add("@tyear", SqlDbType.DateTime, 500).Value = tyear
        Cmd.Parameters.Add("@slno", SqlDbType.BigInt, 500).Value = slno
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        modify_dup = Cmd.ExecuteNonQuery()
        CON.dupcon.Close()
    End Function
    Public Function delete_dup(ByVal slno As Integer) As Integer
        ' Soft delete that keeps the row. There is no status check, so deleting an already deleted
        ' row still reports 1 affected row.
        Dim Cmd As New SqlCommand("Update Financialyearsettings set status=1 where slno=@slno ", CON.dupcon)
        Cmd.Parameters.Add("@slno", SqlDbType.BigInt, 500).Value = slno
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        delete_dup = Cmd.ExecuteNonQuery()
        CON.dupcon.Close()
    End Function
    Public Function duplication_dup(ByVal fyear As Date, ByVal tyear As Date) As String
        Dim Cmd As New SqlCommand("Select fYear,tyear from Financialyearsettings where fYear=@fYear and tyear=@tyear and status=0 ", CON.dupcon)
        Cmd.Parameters.Add("@fYear", SqlDbType.DateTime, 500).Value = fyear
        Cmd.Parameters.Add("@tYear", SqlDbType.DateTime, 500).Value = tyear
        Dim Reader As SqlDataReader
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        Reader = Cmd.ExecuteReader
        ' The SQL filter already restricts rows to the exact pair, so the comparison below
        ' confirms what the query matched.
        While Reader.Read = True
            If fyear = Reader(0) And tyear = Reader(1) Then
                ' The function returns "Exist" when a live row matches. If no row matches, the
                ' return value is never assigned and the caller gets Nothing.
                duplication_dup = "Exist"
            End If
        End While
        Reader.Close()
        CON.dupcon.Close()
    End Function
    Public Function duplication_dup1(ByVal fyear As Date, ByVal tyear As Date, ByVal slno As Integer) As String
        ' The slno<>@slno condition stops the row being edited from counting as its own duplicate.
        ' For example, saving row 3 unchanged finds no conflict.
        Dim Cmd As New SqlCommand("Select fYear,tyear from Financialyearsettings where fYear=@fYear and tyear=@tyear and status=0 and slno<>@slno ", CON.dupcon)
        Cmd.Parameters.Add("@fYear", SqlDbType.DateTime, 500).Value = fyear
        Cmd.Parameters.Add("@tYear", SqlDbType.DateTime, 500).Value = tyear
        Cmd.Parameters.Add("@slno", SqlDbType.BigInt, 500).Value = slno
        Dim Reader As SqlDataReader
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        Reader = Cmd.ExecuteReader
        While Reader.Read = True
            If fyear = Reader(0) And tyear = Reader(1) Then
                duplication_dup1 = "Exist"
            End If
        End While
        Reader.Close()
        CON.dupcon.Close()
    End Function
    Public Function loadgrid_dup() As DataTable
        Dim reader As New SqlDataAdapter("Select slno,fyear,tyear from Financialyearsettings where status=0 ", CON.dupcon)
        Dim datas As New DataTable
        If CON.dupcon.State = ConnectionState.Closed Then
            ' Fill leaves the connection in the state it found it, so opening it here means the
            ' explicit Close below is required.
            CON.dupcon.Open()
        End If
        reader.Fill(datas)
        CON.dupcon.Close()
        ' This is the only list that includes slno, which modify_dup and delete_dup need to target
        ' a row.
        loadgrid_dup = datas
    End Function
    Public Function loadcombo_dup() As DataTable
        Dim reader As New SqlDataAdapter("Select fyear,tyear from Financialyearsettings where status=0 ", CON.dupcon)
        Dim datas As New DataTable
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        reader.Fill(datas)
        CON.dupcon.Close()
        loadcombo_dup = datas
    End Function
    Public Function fetch_fina_year() As DataTable
        ' This query adds state=1 to the live-row filter, so it can return fewer rows than
        ' fetch_allfina_year.
        Dim reader As New SqlDataAdapter("Select fyear,tyear from Financialyearsettings where status=0 and state=1 ", CON.dupcon)
        Dim datas As New DataTable
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        reader.Fill(datas)
        CON.dupcon.Close()
        fetch_fina_year = datas
    End Function
    Public Function fetch_allfina_year() As DataTable
        Dim reader As New SqlDataAdapter("Select fyear,tyear from Financialyearsettings where status=0 ", CON.dupcon)
        Dim datas As New DataTable
        If CON.dupcon.State = ConnectionState.Closed Then
            CON.dupcon.Open()
        End If
        reader.Fill(datas)
        CON.dupcon.Close()
        fetch_allfina_year = datas
    End Function
#End Region
End Class
