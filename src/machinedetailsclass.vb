' Reads and writes machine records in the mechine_details table through one connection wrapper
' held by each instance. Rows with status=0 are the live ones: the autocomplete lists, updates,
' grid load and company search all filter on it, and removal is a soft delete that sets status to
' 1. Each method opens the shared connection only when it finds it closed, then runs one command
' or adapter. newmachine proposes the next slno from the highest existing value, and the insert
' and update methods return the affected row count.
Imports System.Data.SqlClient

Public Class machinedetailsclass

    ''' <summary>
    ''' Per-instance connection wrapper; every method works through its sqlcon property and checks
    ''' State before opening it.
    ''' </summary>
    Dim con As New connectionclass

    ''' <summary>
    ''' Scratch SQL text, overwritten by each method that builds a statement.
    ''' </summary>
    Dim qry As String

    ''' <summary>
    ''' Holds the affected row count from the latest insert, update or removal before it is
    ''' returned.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Builds a completion list of company names from live rows; DISTINCT makes each name appear
    ''' once, e.g. three machines from one company give a single entry.
    ''' </summary>
    Function Autocompletecompany() As AutoCompleteStringCollection

        Dim coll As New AutoCompleteStringCollection

        Dim cmd1 As New SqlCommand("SELECT  distinct(company) FROM mechine_details where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim LOAD_RS As SqlDataReader = cmd1.ExecuteReader()
        While LOAD_RS.Read()
            coll.Add(LOAD_RS(0))
            'REFERENCE RECORD, START BY ZERO
        End While
        ' The reader is closed before the connection so the connection is not closed under an open
        ' reader.
        LOAD_RS.Close()
        con.sqlcon.Close()
        Return coll

    End Function

    ''' <summary>
    ''' Same pattern as Autocompletecompany, but over the model column of live rows.
    ''' </summary>
    Function Autocompletemodel() As AutoCompleteStringCollection

        Dim coll As New AutoCompleteStringCollection

        Dim cmd1 As New SqlCommand("SELECT  distinct(model) FROM mechine_details where status=0 ", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim LOAD_RS As SqlDataReader = cmd1.ExecuteReader()
        While LOAD_RS.Read()
            coll.Add(LOAD_RS(0))
            'REFERENCE RECORD, START BY ZERO
        End While
        LOAD_RS.Close()
        con.sqlcon.Close()
        Return coll

    End Function

    ''' <summary>
    ''' Proposes the next serial number as max(slno)+1 in text, e.g. a highest slno of 41 gives
    ''' "42". There is no status filter, so rows removed by removemachinedetails still count toward
    ''' the maximum.
    ''' </summary>
    Function newmachine() As String

        Dim cmd As New SqlClient.SqlCommand("select max(slno) from  mechine_details", con.sqlcon)
        Dim Obj1 As Object
        Dim intnext As Integer
        Dim strnext As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Obj1 = cmd.ExecuteScalar
        ' An empty table makes MAX return NULL, which arrives as DBNull, so numbering starts at
        ' "1".
        If Obj1 Is DBNull.Value Then
            intnext = 1
        Else
            ' Late-bound addition on the Object result, then narrowed to Integer.
            intnext = Obj1 + 1
        End If
        strnext = intnext.ToString
        con.sqlcon.Close()
        Return strnext

    End Function

    Function insert(ByVal mecode As String, ByVal meslno As String, ByVal company As String, ByVal capacity As String, ByVal sensitivity As String,
                    ByVal guaranty As Double, ByVal pprice As Double, ByVal sprice As Double, ByVal taxper As Double, ByVal capacitymeasure As String, ByVal sensmeasure As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal minunit As String,
                    ByVal maxunit As String, ByVal stampingcharge As Double, ByVal meclass As String, ByVal hsn As String)

        qry = "INSERT INTO MECHINE_DETAILS(MECODE, model, COMPANY, CAPACITY, sensitivity, GUARANTY, PPRICE, SPRICE, TAXPer,sensmeasure,capacitymeasure,minvalue,maxvalue,minunit,maxunit,stampingcharge,class,hsn)VALUES(@MECODE, @MESLNO, @COMPANY, @CAPACITY, @sensitivity, @GUARANTY, @PPRICE, @SPRICE, @TAXPer,@sensmeasure,@capacitymeasure,@minvalue,@maxvalue,@minunit,@maxunit,@stampingcharge,@class,@hsn)"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 500).Value = mecode
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 500).Value = meclass
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 500).Value = sensitivity
        cmd.Parameters.Add("@sensmeasure", SqlDbType.VarChar, 500).Value = sensmeasure
        cmd.Parameters.Add("@capacitymeasure", SqlDbType.VarChar, 500).Value = capacitymeasure
        ' guaranty and taxper go as Float, the prices and stamping charge as Money, and the text
        ' fields as VarChar.
        cmd.Parameters.Add("@guaranty", SqlDbType.Float, 100).Value = guaranty
        cmd.Parameters.Add("@pprice", SqlDbType.Money, 100).Value = pprice
        cmd.Parameters.Add("@sprice", SqlDbType.Money, 100).Value = sprice
        cmd.Parameters.Add("@stampingcharge", SqlDbType.Money, 100).Value = stampingcharge
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 100).Value = taxper
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 500).Value = maxvalue
        cmd.Parameters.Add("@minunit", SqlDbType.VarChar, 500).Value = minunit
        cmd.Parameters.Add("@maxunit", SqlDbType.VarChar, 500).Value = maxunit
        cmd.Parameters.Add("@hsn", SqlDbType.VarChar, 100).Value = hsn
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i

    End Function

    ''' <summary>
    ''' Changes only the hsn of the live row with the given mecode; returns 0 when no live row has
    ''' that code.
    ''' </summary>
    Function modify_hsn(ByVal mecode As String, ByVal hsn As String)
        qry = "update MECHINE_DETAILS set  hsn=@hsn where mecode=@mecode and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 500).Value = mecode
        cmd.Parameters.Add("@hsn", SqlDbType.VarChar, 100).Value = hsn
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i
    End Function

    ''' <summary>
    ''' Overwrites every listed column of the live row matching mecode, which serves only as the key
    ''' and is not changed. capacity arrives here as a Double and is bound as Float.
    ''' </summary>
    Function modifymaster(ByVal mecode As String, ByVal meslno As String, ByVal company As String, ByVal capacity As Double, ByVal sensitivity As String,
                            ByVal guaranty As Double, ByVal pprice As Double, ByVal sprice As Double, ByVal taxper As Double, ByVal capacitymeasure As String, ByVal sensmeasure As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal minunit As String,
                    ByVal maxunit As String, ByVal stampingcharge As Double, ByVal meclass As String, ByVal hsn As String)


    qry = "update MECHINE_DETAILS set  model=@MESLNO, COMPANY=@COMPANY, CAPACITY=@CAPACITY, sensitivity=@sensitivity, GUARANTY=@GUARANTY, PPRICE=@PPRICE, SPRICE=@SPRICE, TAXPer=@TAXPer,sensmeasure=@sensmeasure,capacitymeasure=@capacitymeasure ,minvalue=@minvalue,maxvalue=@maxvalue,minunit=@minunit,maxunit=@maxunit,stampingcharge=@stampingcharge,class=@class,hsn=@hsn where mecode=@mecode and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 500).Value = mecode
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 500).Value = meclass
        cmd.Parameters.Add("@capacity", SqlDbType.Float, 100).Value = capacity
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 500).Value = sensitivity
        cmd.Parameters.Add("@guaranty", SqlDbType.Float, 100).Value = guaranty
        cmd.Parameters.Add("@pprice", SqlDbType.Money, 100).Value = pprice
        cmd.Parameters.Add("@stampingcharge", SqlDbType.Money, 100).Value = stampingcharge
        cmd.Parameters.Add("@sensmeasure", SqlDbType.VarChar, 500).Value = sensmeasure
        cmd.Parameters.Add("@capacitymeasure", SqlDbType.VarChar, 500).Value = capacitymeasure
        cmd.Parameters.Add("@sprice", SqlDbType.Money, 100).Value = sprice
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 100).Value = taxper
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 500).Value = maxvalue
        cmd.Parameters.Add("@minunit", SqlDbType.VarChar, 500).Value = minunit
        cmd.Parameters.Add("@maxunit", SqlDbType.VarChar, 500).Value = maxunit
        cmd.Parameters.Add("@hsn", SqlDbType.VarChar, 100).Value = hsn
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' Returns the number of rows changed, 0 when the code is unknown or the row was removed.
        i = cmd.ExecuteNonQuery()
        con.sqlcon.Close()
        Return i

    End Function

    ''' <summary>
    ''' Soft delete: setting status to 1 hides the row from every status=0 query here while the row
    ''' stays in the table. Returns 0 if the machine was already removed.
    ''' </summary>
    Function removemachinedetails(ByVal mecode As String) As Integer
        qry = "update  mechine_details set status=1 where mecode=@mecode  and status=0"
        Dim cmd As New SqlClient.SqlCommand(qry, con.sqlcon)
        cmd.Parameters.Add("@mecode", SqlDbType.VarChar, 300).Value = mecode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Loads all live machines for a grid. An empty result still returns the empty table after an
    ''' information message, and any exception is caught so the caller gets whatever the table holds
    ''' at that point.
    ''' </summary>
    Function fetchdetailsmachineforloadgrid() As DataTable
        Dim dt1 As New DataTable
        Try
            qry = "select mecode,company,model,capacity,capacitymeasure,sensitivity,sensmeasure,guaranty,pprice,taxper,sprice,minvalue,minunit,maxvalue,maxunit,stampingcharge,class,hsn" &
            " from mechine_details where status=0"
            Dim da As New SqlDataAdapter(qry, con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            da.Fill(dt1)
            ' OrElse short-circuits, so Rows(0) is only read when at least one row exists.
            If dt1.Rows.Count = 0 OrElse dt1.Rows(0).Item(0) Is DBNull.Value Then
                MsgBox("No Machines entered", MsgBoxStyle.Information, "No Entry")
            End If
            con.sqlcon.Close()
            Return dt1
        Catch ex As Exception
            Return dt1
        End Try
    End Function

    ''' <summary>
    ''' The company argument is used as a LIKE pattern, so the caller supplies any wildcards, e.g.
    ''' "Ab%" matches names beginning with "Ab". Without wildcards it matches the whole name only.
    ''' </summary>
    Function searchbycompany(ByVal company As String) As DataTable
        Dim dt As New DataTable
        qry = "select mecode,company,model,capacity,capacitymeasure,sensitivity,sensmeasure,guaranty,pprice,taxper,sprice,minvalue,minunit,maxvalue,maxunit," _
        & "stampingcharge,class,hsn from mechine_details where company like @company  and status=0"
        Dim da As New SqlDataAdapter(qry, con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

End Class
