Imports System.Data.SqlClient
''' <summary>
''' Data access for the stamping reminder (stampingremainder) and removal (stamping_removelist)
''' lists. Every loader runs the query of stampingremainder.LoadGrid with its own filters, so the
''' columns come back in the same order: company, model, meslno, capacity, stampdate, name, place,
''' phone, lmo, lmoregion, panchayath, custid, machine_id.
''' </summary>
Public Class stampingremainderclass
    Dim con As New connectionclass

    ''' <summary>
    ''' The due list: rows whose stamping runs out by the given day plus 10 days. Name and LMO are
    ''' matched with LIKE because the callers append "%"; quarter and panchayath must be equal.
    ''' A filter passed as Nothing is left out.
    ''' </summary>
    Private Function LoadDue(ByVal fromdate As Date, Optional ByVal name As String = Nothing, Optional ByVal lmo As String = Nothing, Optional ByVal quarter As String = Nothing, Optional ByVal panchayath As String = Nothing) As DataTable
        Dim dt As New DataTable
        Dim sql As String = "select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath,custID,machine_iD from stamping_details where todate<=@fromdate+10 and  soldSTATUS=1 and status=0"
        Dim filters As String = ""
        If name IsNot Nothing Then filters &= " and name like @name "
        If lmo IsNot Nothing Then filters &= " and lmoregion like @lmo "
        If quarter IsNot Nothing Then filters &= " and stampquarter=@stampquarter "
        If panchayath IsNot Nothing Then filters &= " and panchayath=@panchayath "
        Dim da As New SqlDataAdapter(sql & filters & " order by 1", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        If name IsNot Nothing Then da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        If lmo IsNot Nothing Then da.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        If quarter IsNot Nothing Then da.SelectCommand.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = quarter
        If panchayath IsNot Nothing Then da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function

    Function loadreportbydate(ByVal d As Date) As DataTable
        Return LoadDue(d)
    End Function
    Function loadreportbyquarter(ByVal q As String, ByVal d As Date) As DataTable
        Return LoadDue(d, quarter:=q)
    End Function
    Function loadreportbyquarter_panchayath(ByVal q As String, ByVal d As Date, ByVal panch As String) As DataTable
        Return LoadDue(d, quarter:=q, panchayath:=panch)
    End Function
    Function loadreportbyquarter_name(ByVal q As String, ByVal d As Date, ByVal name As String) As DataTable
        Return LoadDue(d, name:=name, quarter:=q)
    End Function
    Function loadreportbyname(ByVal d As Date, ByVal name As String) As DataTable
        Return LoadDue(d, name:=name)
    End Function
    Function loadreportbyname_panchayath(ByVal d As Date, ByVal name As String, ByVal panch As String) As DataTable
        Return LoadDue(d, name:=name, panchayath:=panch)
    End Function
    Function loadreportbylmoregion(ByVal d As Date, ByVal lmo As String) As DataTable
        Return LoadDue(d, lmo:=lmo)
    End Function
    Function loadreportbylmoregion_name(ByVal d As Date, ByVal lmo As String, ByVal name As String) As DataTable
        Return LoadDue(d, name:=name, lmo:=lmo)
    End Function
    Function loadreportbylmoregion_name_quarter(ByVal d As Date, ByVal lmo As String, ByVal name As String, ByVal q As String) As DataTable
        Return LoadDue(d, name:=name, lmo:=lmo, quarter:=q)
    End Function
    Function loadreportbylmoregion_name_panch(ByVal d As Date, ByVal lmo As String, ByVal name As String, ByVal panch As String) As DataTable
        Return LoadDue(d, name:=name, lmo:=lmo, panchayath:=panch)
    End Function
    Function loadreportbylmoregion_panchayath(ByVal d As Date, ByVal lmo As String, ByVal panch As String) As DataTable
        Return LoadDue(d, lmo:=lmo, panchayath:=panch)
    End Function
    Function loadreportbylmoregion_quarter(ByVal d As Date, ByVal lmo As String, ByVal q As String) As DataTable
        Return LoadDue(d, lmo:=lmo, quarter:=q)
    End Function
    Function loadreportbylmoregion_quarter_lmo_panchayath(ByVal d As Date, ByVal lmo As String, ByVal q As String, ByVal panch As String) As DataTable
        Return LoadDue(d, lmo:=lmo, quarter:=q, panchayath:=panch)
    End Function
    Function loadreportbylmoregion_quarter_lmo_panchayath_name(ByVal d As Date, ByVal lmo As String, ByVal q As String, ByVal panch As String, ByVal name As String) As DataTable
        Return LoadDue(d, name:=name, lmo:=lmo, quarter:=q, panchayath:=panch)
    End Function
    Function loadreportbypanchayath(ByVal d As Date, ByVal panch As String) As DataTable
        Return LoadDue(d, panchayath:=panch)
    End Function

    ''' <summary>
    ''' The removal list's loaders take no date: every live row, filtered on up to two of the
    ''' columns the form offers. "lmo" filters lmoregion, which is what Loadlmo fills the combo with.
    ''' </summary>
    Private Function LoadLive(ByVal ParamArray colval() As String) As DataTable
        Dim dt As New DataTable
        Dim filters As String = ""
        Dim da As New SqlDataAdapter("", con.sqlcon)
        For n As Integer = 0 To colval.Length - 1 Step 2
            Dim col As String
            Select Case colval(n).ToLower
                Case "stampquarter" : col = "stampquarter"
                Case "name" : col = "name"
                Case "lmo" : col = "lmoregion"
                Case "panchayath" : col = "panchayath"
                Case Else
                    Throw New ArgumentException("Unknown filter column: " & colval(n))
            End Select
            filters &= " and " & col & " like @v" & n
            da.SelectCommand.Parameters.Add("@v" & n, SqlDbType.VarChar, 500).Value = colval(n + 1)
        Next
        da.SelectCommand.CommandText = "select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath,custID,machine_iD from stamping_details where status=0" & filters & " order by 1"
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function
    Function loadreport1() As DataTable
        Return LoadLive()
    End Function
    Function loadreport2(ByVal col As String, ByVal val As String) As DataTable
        Return LoadLive(col, val)
    End Function
    Function loadreport3(ByVal col1 As String, ByVal val1 As String, ByVal col2 As String, ByVal val2 As String) As DataTable
        Return LoadLive(col1, val1, col2, val2)
    End Function

    ''' <summary>
    ''' Filter lists for the picked day: the panchayaths and quarters of rows due by then.
    ''' </summary>
    Function loadpanchayath(ByVal d As Date) As DataTable
        Return LoadDistinct("panchayath", d)
    End Function
    Function loadQuarter(ByVal d As Date) As DataTable
        Return LoadDistinct("stampquarter", d)
    End Function
    Private Function LoadDistinct(ByVal col As String, ByVal d As Date) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select distinct " & col & " from stamping_details where todate<=@d+10 and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@d", SqlDbType.DateTime, 100).Value = d
        da.Fill(dt)
        da.SelectCommand.Connection.Close()
        Return dt
    End Function
    ''' <summary>
    ''' The LMO circles of live rows; an empty or null circle comes back as "".
    ''' </summary>
    Function Loadlmo() As ArrayList
        Dim al As New ArrayList
        Dim cn As SqlConnection = con.sqlcon
        Dim com As New SqlCommand("select distinct lmoregion from stamping_details where status=0", cn)
        Dim dr As SqlDataReader = com.ExecuteReader
        While dr.Read
            al.Add(IIf(IsDBNull(dr(0)), "", dr(0)))
        End While
        dr.Close()
        cn.Close()
        Return al
    End Function
End Class
