Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing
''' <summary>
''' Each method queries machine_stock, counting only rows with status 0. The report and price
''' queries also require soldstatus 0. The stocktype argument has three meanings: "purchase" selects
''' rows whose stocktype is NULL, "ALL" drops the stocktype filter, and any other text must equal
''' stocktype exactly. The connection is opened only if it is Closed, and closed again after the
''' read.
''' </summary>
Public Class machinestockclass
    ''' <summary>
    ''' The shared connectionclass instance; every query in this class runs on its sqlcon.
    ''' </summary>
    Dim con As New connectionclass


    ''' <summary>
    ''' The meslno text is appended directly after "soldstatus=0" with no space in between. It
    ''' therefore has to be empty or a SQL fragment that starts with a space, such as " order by
    ''' company". An empty string returns every unsold row.
    ''' </summary>
    Public Function loadstockreport(ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0" + meslno + "", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Matches company and model exactly. The meslno fragment is appended after a trailing space,
    ''' so it can begin directly with "and" or "order by".
    ''' </summary>
    Public Function loadstockreportbysearch(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0 and company=@company and model=@model " + meslno + "", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        adp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Limits the rows to one stocktype value. The meslno fragment follows a space, as in
    ''' loadstockreportbysearch.
    ''' </summary>
    Public Function loadstockreportBytype(ByVal stocktype As String, ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0 and stocktype=@stocktype " + meslno + "", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@stocktype", SqlDbType.VarChar, 250).Value = stocktype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    Public Function loadstockreportbysearchBytype(ByVal company As String, ByVal model As String, ByVal stocktype As String, ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0 and company=@company and model=@model and stocktype=@stocktype" + meslno + "", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        adp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        adp.SelectCommand.Parameters.Add("@stocktype", SqlDbType.VarChar, 250).Value = stocktype
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Purchase stock is identified by a NULL stocktype, the same rule the "purchase" branches
    ''' below use. The meslno fragment follows a space.
    ''' </summary>
    Public Function loadstockreportpurchase(ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0 and stocktype IS NULL " + meslno + "", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Purchase-stock version of loadstockreportbysearch. The fragment is joined after "IS NULL"
    ''' with no space, so it must start with one.
    ''' </summary>
    Public Function loadstockreportbysearchpurchase(ByVal company As String, ByVal model As String, ByVal meslno As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,p_price,slno,machine_ID,refno FROM   machine_stock where status=0 and soldstatus=0 and company=@company and model=@model and stocktype IS NULL" + meslno + "", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        adp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Builds the company list for a stock-type choice. These queries do not filter on soldstatus,
    ''' so a company whose machines are all sold still appears, while countcompany returns 0 for it.
    ''' </summary>
    Public Function LoadCompany(ByVal stocktype As String) As ArrayList
        Dim arl As New ArrayList
        ' This initial command is replaced in every branch below; only the chosen branch's command
        ' is executed.
        Dim str As New SqlCommand
        If stocktype = "purchase" Then
            str = New SqlCommand("select distinct(Company) from machine_stock where status=0 and stocktype IS NULL", con.sqlcon)
        ElseIf stocktype = "ALL" Then
            str = New SqlCommand("select distinct(Company) from machine_stock where status=0", con.sqlcon)
        Else
            ' Only this branch has a @stocktype placeholder, so the parameter is added only here.
            str = New SqlCommand("select distinct(Company) from machine_stock where status=0 and stocktype=@stocktype", con.sqlcon)
            str.Parameters.Add("@stocktype", SqlDbType.VarChar, 550).Value = stocktype
        End If

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim objdr As SqlDataReader
        objdr = str.ExecuteReader
        While objdr.Read
            arl.Add(objdr(0))
        End While
        objdr.Close()
        con.sqlcon.Close()
        Return arl
    End Function

    ''' <summary>
    ''' Uses the same three-way stocktype dispatch as LoadCompany, and it also includes sold rows.
    ''' </summary>
    Public Function loadmodel(ByVal company As String, ByVal stocktype As String) As ArrayList
        Dim arl As New ArrayList
        Dim str As New SqlCommand
        If stocktype = "ALL" Then
            str = New SqlCommand("select distinct(model) from machine_stock where status=0  and company=@company", con.sqlcon)
        ElseIf stocktype = "purchase" Then
            str = New SqlCommand("select distinct(model) from machine_stock where status=0  and company=@company and stocktype is null", con.sqlcon)
        Else
            str = New SqlCommand("select distinct(model) from machine_stock where status=0  and company=@company and stocktype=@stocktype", con.sqlcon)
            str.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = stocktype
        End If

        ' Added after the branch because all three queries reference @company.
        str.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim objdr As SqlDataReader
        objdr = str.ExecuteReader
        While objdr.Read
            arl.Add(objdr(0))
        End While
        objdr.Close()
        con.sqlcon.Close()
        Return arl
    End Function

    Public Function countcompany(ByVal company As String, ByVal stocktype As String) As Integer
        Dim count As Integer
        Dim str As New SqlCommand
        If stocktype = "ALL" Then
            str = New SqlCommand("select count(company) from machine_stock where status=0 and company=@company and soldstatus=0", con.sqlcon)
        ElseIf stocktype = "purchase" Then
            str = New SqlCommand("select count(company) from machine_stock where status=0 and company=@company and soldstatus=0 and Stocktype IS NULL", con.sqlcon)
        Else
            str = New SqlCommand("select count(company) from machine_stock where status=0 and company=@company and soldstatus=0 and Stocktype=@stocktype", con.sqlcon)
            str.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = stocktype
        End If

        ' @company is needed by all three queries, so it is added once the query text is fixed.
        str.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim objdr As SqlDataReader
        objdr = str.ExecuteReader
        While objdr.Read
            count = CInt(objdr(0))
        End While
        objdr.Close()
        con.sqlcon.Close()
        Return count
    End Function

    ''' <summary>
    ''' Counts unsold rows for one company and model under the same stocktype rule. For example,
    ''' three unsold rows of that model with NULL stocktype give 3 for "purchase" and also for
    ''' "ALL", if no other stock type holds it.
    ''' </summary>
    Public Function countmodel(ByVal company As String, ByVal model As String, ByVal stocktype As String) As Integer
        Dim count As Integer
        Dim str As New SqlCommand
        If stocktype = "ALL" Then
            str = New SqlCommand("select count(model) from machine_stock where status=0 and company=@company and model=@model and soldstatus=0", con.sqlcon)
        ElseIf stocktype = "purchase" Then
            str = New SqlCommand("select count(model) from machine_stock where status=0 and company=@company and model=@model and soldstatus=0 and stocktype IS NULL", con.sqlcon)
        Else
            str = New SqlCommand("select count(model) from machine_stock where status=0 and company=@company and model=@model and soldstatus=0 and stocktype=@stocktype", con.sqlcon)
            str.Parameters.Add("@stocktype", SqlDbType.VarChar, 500).Value = stocktype
        End If

        str.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        str.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim objdr As SqlDataReader
        objdr = str.ExecuteReader
        While objdr.Read
            count = CInt(objdr(0))
        End While
        objdr.Close()
        con.sqlcon.Close()
        Return count
    End Function

    ''' <summary>
    ''' Returns s_price rather than the p_price used by the stock reports. This is the only method
    ''' here that catches errors: it shows the message in a box and returns an empty DataTable so
    ''' callers never receive Nothing.
    ''' </summary>
    Public Function pricesearch() As DataTable
        Try
            Dim dt As New DataTable
            Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,s_price FROM   machine_stock where status=0 and soldstatus=0", con.sqlcon)

            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            adp.Fill(dt)
            con.sqlcon.Close()
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataTable
        End Try
    End Function

    Public Function pricesearch1(ByVal company As String) As DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,s_price FROM   machine_stock where status=0 and soldstatus=0 and company =@company", con.sqlcon)
        Dim dt As New DataTable
        adp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) Is DBNull.Value Then

        Else
            con.sqlcon.Close()
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Narrows pricesearch1 to one model. Errors propagate because there is no Try, and the
    ''' connection is closed before the table is returned.
    ''' </summary>
    Public Function pricesearch2(ByVal company As String, ByVal model As String) As DataTable
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter("SELECT   company,  Model,meslno,s_price FROM   machine_stock where status=0 and soldstatus=0 and company =@company and model=@model", con.sqlcon)
        adp.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        adp.SelectCommand.Parameters.Add("@model", SqlDbType.VarChar, 250).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        adp.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

End Class
