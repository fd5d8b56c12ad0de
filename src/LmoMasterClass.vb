' Reads and writes rows of the lmo_details table for LMO entries: it generates the next serial,
' fills autocomplete lists, loads grids, searches, checks for duplicates, inserts, edits and
' soft-deletes. Every query except the insert counts only rows with status=0, so RemoveLmo, which
' sets status=1, hides an entry from the rest of the class without deleting it. Each method except
' AddLmoTrans opens the shared con.sqlcon only if it is closed, and closes it before returning.
' AddLmoTrans instead runs on a connection and transaction that the caller supplies.
Imports System.Data.SqlClient


Public Class lmomasterclass
    Dim con As New connectionclass
    Dim qry As String
    ''' <summary>
    ''' Shared by AddLmo, AddLmoTrans and ModifyLmo to hold the affected-row count. RemoveLmo
    ''' declares its own local i instead.
    ''' </summary>
    Dim i As Integer
    Dim con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Returns the next serial as text: the highest slno plus one. For example, a maximum of 41
    ''' gives "42". An empty table makes MAX return DBNull, so the result is "1". The value is read
    ''' from slno, not from lmocode.
    ''' </summary>
    Public Function NEWLmo() As String
        Dim cmd As New SqlCommand("select max(slno) from  lmo_details", con.sqlcon)
        Dim Lmocodenew As Object
        Dim Newcode As Integer
        Dim s As String
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        Lmocodenew = cmd.ExecuteScalar
        If Lmocodenew Is DBNull.Value Then
            Newcode = 1
        Else
            Newcode = Lmocodenew + 1
        End If
        s = Newcode.ToString
        con.sqlcon.Close()
        Return s
    End Function
    Public Function AutoCompleteLmo() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        ' Only active entries are listed, and DISTINCT removes repeated names before they are
        ' added to the autocomplete source.
        Dim cmd As New SqlCommand("select distinct(lmo) from lmo_details where status=0", con.sqlcon)
        Dim rdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        rdr = cmd.ExecuteReader
        While rdr.Read
            col.Add(CStr(rdr(0)))
        End While
        rdr.Close()
        con.sqlcon.Close()
        Return col
    End Function
    Public Function AutoCompleteLmocircle() As AutoCompleteStringCollection
        Dim col As New AutoCompleteStringCollection
        ' Uses the same pattern as AutoCompleteLmo, applied to the region column.
        Dim cmd As New SqlCommand("select distinct(lmoregion) from lmo_details where status=0", con.sqlcon)
        Dim rdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        rdr = cmd.ExecuteReader
        While rdr.Read
            col.Add(CStr(rdr(0)))
        End While
        rdr.Close()
        con.sqlcon.Close()
        Return col
    End Function
    ''' <summary>
    ''' Loads the six grid columns for active rows with a non-empty lmo. If that query throws, or
    ''' returns no rows so that Rows(0) throws, the catch clears the table and retries with four
    ''' columns and no empty-name filter. The message inside the first Try appears only when the
    ''' first cell of the first row is DBNull.
    ''' </summary>
    Public Function fetchdetailslmoforloadgrid() As DataTable
        Dim dt As New DataTable
        Try
            dt.Clear()
            qry = "select lmocode,lmo,lmoregion,panchayath,lmoaddress,phone from lmo_details where status=0 and lmo<>''"
            Dim sqlada As New SqlDataAdapter(qry, con.sqlcon())
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            sqlada.Fill(dt)
            If dt.Rows(0).Item(0) Is DBNull.Value Then
                MsgBox("No Lmo's entered", MsgBoxStyle.Information, "No Entry")
            End If
            con.sqlcon.Close()
        Catch ex As Exception
            dt.Clear()
            Try
                qry = "select lmocode,lmo,lmoregion,panchayath from lmo_details where status=0"
                Dim sqlada As New SqlDataAdapter(qry, con.sqlcon())
                If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
                sqlada.Fill(dt)
            Catch exm As Exception
                ' This check runs only when the retry query itself fails. Rows.Count is tested
                ' first so that an empty table does not throw on Rows(0).
                If dt.Rows.Count = 0 OrElse dt.Rows(0).Item(0) Is DBNull.Value Then
                    MsgBox("No Lmo's entered", MsgBoxStyle.Information, "No Entry")
                End If
                con.sqlcon.Close()
            End Try

        End Try
        Return dt
    End Function
    Public Function searchbylmo(ByVal lmo As String) As DataTable
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            qry = "select  lmocode,lmo,lmoregion,panchayath,lmoaddress,phone from lmo_details where lmo like @lmo and status=0"
            Dim sqlada As New SqlDataAdapter(qry, con.sqlcon())
            sqlada.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            sqlada.Fill(dt)
            If sqlada Is DBNull.Value Then
                MsgBox("Invalid operation", MsgBoxStyle.Information, "Invalid")
            End If
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
            Dim dt As New DataTable
            dt.Rows.Clear()
            qry = "select  lmocode,lmo,lmoregion,panchayath from lmo_details where lmo like @lmo and status=0"
            Dim sqlada As New SqlDataAdapter(qry, con.sqlcon())
            sqlada.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 300).Value = lmo
            If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
            sqlada.Fill(dt)
            If sqlada Is DBNull.Value Then
                MsgBox("Invalid operation", MsgBoxStyle.Information, "Invalid")
            End If
            con.sqlcon.Close()
            Return dt
        End Try

    End Function
    ''' <summary>
    ''' Reads every active row and compares lmo, region and panchayath with the arguments. It
    ''' returns the message text if any row matches all three, and Nothing if none does.
    ''' </summary>
    Public Function Checklmoforduplication(ByVal lmo As String, ByVal lmoregion As String, ByVal panchayath As String) As String
        Dim cmd As New SqlCommand("select lmo,lmoregion,panchayath from lmo_details where status=0 ", con.sqlcon)
        Dim rdr As SqlDataReader
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        rdr = cmd.ExecuteReader
        While rdr.Read
            If lmo = rdr(0) And lmoregion = rdr(1) And panchayath = rdr(2) Then
                Checklmoforduplication = "The Lmo already entered !"
            End If
        End While
        rdr.Close()
        con.sqlcon.Close()
    End Function
    ''' <summary>
    ''' Inserts one row using the caller's LmoCode and returns the affected-row count, which is 1 on
    ''' success. Status is not set here, so its value comes from the table default.
    ''' </summary>
    Public Function AddLmo(ByVal LmoCode As Integer, ByVal Lmo As String, ByVal LmoRegion As String, ByVal panchayath As String, ByVal LmoAddress As String, ByVal Phone As String) As Integer
        Dim cmd As New SqlCommand("INSERT INTO LMO_DETAILS  (LmoCode, Lmo, LmoRegion,panchayath,LmoAddress, Phone)VALUES(@LmoCode, @Lmo, @LmoRegion,@panchayath,@LmoAddress, @Phone)", con.sqlcon)
        cmd.Parameters.Add("@LmoCode", SqlDbType.BigInt, 8).Value = LmoCode
        cmd.Parameters.Add("@Lmo", SqlDbType.VarChar, 200).Value = Lmo
        cmd.Parameters.Add("@LmoRegion", SqlDbType.VarChar, 500).Value = LmoRegion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@LmoAddress", SqlDbType.VarChar, 800).Value = LmoAddress
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 80).Value = Phone
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' The con1 and trans parameters hide the fields of the same names. The caller must open the
    ''' connection and commit or roll back the transaction, because this method does neither.
    ''' </summary>
    Public Function AddLmoTrans(ByVal LmoCode As Integer, ByVal Lmo As String, ByVal LmoRegion As String, ByVal panchayath As String, ByVal LmoAddress As String, ByVal Phone As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO LMO_DETAILS  (LmoCode, Lmo, LmoRegion,panchayath,LmoAddress, Phone)VALUES(@LmoCode, @Lmo, @LmoRegion,@panchayath,@LmoAddress, @Phone)", con1, trans)
        cmd.Parameters.Add("@LmoCode", SqlDbType.BigInt, 8).Value = LmoCode
        cmd.Parameters.Add("@Lmo", SqlDbType.VarChar, 200).Value = Lmo
        cmd.Parameters.Add("@LmoRegion", SqlDbType.VarChar, 500).Value = LmoRegion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@LmoAddress", SqlDbType.VarChar, 800).Value = LmoAddress
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 80).Value = Phone
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Only the address and phone are changed. Lmo, LmoRegion and panchayath are accepted but not
    ''' used. The method returns 0 when no active row has that code.
    ''' </summary>
    Public Function ModifyLmo(ByVal LmoCode As Integer, ByVal Lmo As String, ByVal LmoRegion As String, ByVal panchayath As String, ByVal LmoAddress As String, ByVal Phone As String) As Integer
        Dim cmd As New SqlCommand("UPDATE    LMO_DETAILS SET     LmoAddress =@LmoAddress, Phone =@Phone where LmoCode =@LmoCode and status=0", con.sqlcon)
        cmd.Parameters.Add("@LmoCode", SqlDbType.BigInt, 8).Value = LmoCode
        cmd.Parameters.Add("@LmoAddress", SqlDbType.VarChar, 800).Value = LmoAddress
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 80).Value = Phone
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Soft delete: the row stays in the table with status=1. No status filter is applied, so an
    ''' already removed code still reports its row count.
    ''' </summary>
    Public Function RemoveLmo(ByVal LmoCode As Integer) As Integer
        Dim i As Integer = 0
        Dim cmd As New SqlCommand("update Lmo_details set status=1 where LmoCode=@LmoCode", con.sqlcon)
        cmd.Parameters.Add("@LmoCode", SqlDbType.BigInt, 8).Value = LmoCode
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
End Class
