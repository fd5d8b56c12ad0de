' Runs read-only lookups against customer_records, counting only rows whose status is 0, and
' returns the results as DataTables for display. Each fetch method binds its argument to a
' VarChar(500) LIKE parameter, opens the connection from the con field if it is closed, fills a
' new DataTable and either returns it or returns Nothing. The report and place, meslno and custid
' lookups group on every returned detail column. The name lookup groups only on name and place.
' check_nameplacecombination instead scans every active row with a data reader and answers with a
' string flag.
Imports System.Data.SqlClient

Public Class customersearchingclass


    '>>>>get customer by name
    Private con As New connectionclass
    Function fetchrecordsbyname(ByVal name As String) As DataTable
        Dim dt As New DataTable
        ' Grouping on name and place alone gives one row per name/place pair, and MAX picks each
        ' other column on its own. For example, two rows for name A in place B with custid 5 and 9
        ' come back as one row with custid 9, and its address may come from either row.
        Dim str1 As String = "select name,max(address),place,max(phone), max(tin),max(cst),max(custid) from customer_records  where name like @name and status=0 " & _
          " group by name,place order by 1 "
        Dim da As New SqlDataAdapter(str1, con.sqlcon())
        ' The value goes to LIKE unchanged, so a caller must add % itself to get a partial match;
        ' plain text matches only exactly.
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' Callers must test for Nothing, which covers both an empty result and a null first
        ' column.
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return Nothing
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function

    Function loadreport() As DataTable

        Dim dt As New DataTable
        ' Grouping on every detail column lists each distinct detail combination once, with the
        ' highest custid in it.
        Dim str1 As String = "select name,address,place,phone, tin,cst,max(custid) from customer_records  where status=0  " & _
          " group by name,place,address,phone,tin,cst order by 1"
        Dim da As New SqlDataAdapter(str1, con.sqlcon())
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return Nothing
        Else
            con.sqlcon.Close()
            Return dt
        End If

    End Function
    '>>>>>get customer by place
    Function fetchrecordsbyplace(ByVal place As String) As DataTable
        Dim dt As New DataTable
        Dim str1 As String = "select name,address,place,phone, tin,cst,max(custid) from customer_records  where place like @place and status=0 " & _
          " group by name,place,address,phone,tin,cst order by 1"
        Dim da As New SqlDataAdapter(str1, con.sqlcon())
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return Nothing
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function
    '>>>>get customer by meslno
    Function fetchrecordsbymeslno(ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        ' meslno is used only as the filter and is not one of the returned columns.
        Dim str1 As String = "select name,address,place,phone, tin,cst ,max(custid) from customer_records  where meslno like @meslno and status=0 " & _
          " group by name,place,address,phone,tin,cst order by 1"
        Dim da As New SqlDataAdapter(str1, con.sqlcon())
        da.SelectCommand.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return Nothing
        Else
            con.sqlcon.Close()
            Return dt
        End If

    End Function

    '>>>>get customer by custID
    Function fetchrecordsbyCustID(ByVal CustID As String) As DataTable
        Dim dt As New DataTable
        Dim str1 As String = "select name,address,place,phone, tin,cst,max(custid)  from customer_records  where CustID like @CustID and status=0 " & _
          " group by name,place,address,phone,tin,cst order by 1"
        Dim da As New SqlDataAdapter(str1, con.sqlcon())
        da.SelectCommand.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) Is DBNull.Value Then
            Return Nothing
        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Returns "exist" when any active row matches both name and place; otherwise the function's
    ''' return value is left at its default of Nothing.
    ''' </summary>
    Function check_nameplacecombination(ByVal name As String, ByVal place As String) As String
        Dim str As String = "select name,place from customer_records where status=0  "
        Dim cmd As New SqlCommand(str, con.sqlcon)

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read
            ' The loop reads on after a match, so every active row is read on each call.
            If name = dr(0) And place = dr(1) Then
                check_nameplacecombination = "exist"
            Else
            End If
        End While
        dr.Close()
        con.sqlcon.Close()

    End Function
End Class
