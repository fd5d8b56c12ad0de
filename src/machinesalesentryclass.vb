' Serves a machine sales entry screen. It fills the company → model → meslno pick lists from
' stamping_details and machine_stock, works out the next invoice numbers, and writes the sale
' header, sale lines, payments, customer records and stock flags. Lookup methods use the shared
' con.sqlcon; they open it only when it is Closed and mostly close it again. Every method that
' takes con1 and trans runs inside the caller's transaction and never opens, commits or closes
' that connection, so the caller decides whether a whole sale lands or rolls back. Reads keep to
' status=0 rows, and several writers retire rows by setting status=1, so the list queries and the
' soldstatus toggles have to agree on these flags. The form8bilmaster methods run outside any
' transaction: truncatebilmaster empties the table, then the insert variants add one printed line
' per call.
Imports System.Data
Imports System.Data.SqlClient
Public Class machinesalesentryclass
    ''' <summary>
    ''' Shared by every method. sqlcon is opened on demand behind a State check. dupcon is read by
    ''' fetchhsn and GenerateID without being opened here. A method that returns with sqlcon still
    ''' open passes it on, and the next lookup's State check reuses it instead of opening it again.
    ''' </summary>
    Dim con As New connectionclass
    ''' <summary>
    ''' Scratch text for the query in the numbering methods and autocompletebankname; each call
    ''' overwrites it, so it carries nothing from one call to the next.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' Many transactional writers and the form8bilmaster inserts put their ExecuteNonQuery row
    ''' count here instead of in a local. It therefore holds whichever count was written last, and
    ''' methods that declare their own local i do not touch it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Returns the distinct names of active engineers whose designation equals the literal exactly,
    ''' in whatever order the server returns them.
    ''' </summary>
    Public Function loadexecutive() As ArrayList
        Dim sname As New ArrayList
        ' DISTINCT folds identical names into one entry, so two engineers sharing an empname
        ' appear once. A designation that differs only in spacing or spelling does not match.
        Dim cmd As New SqlCommand("SELECT   distinct(empname) FROM service_engineer_details where status=0 and designation='Sales Executive'", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            sname.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return sname
    End Function

    ''' <summary>
    ''' Start of the stamped chain: companies with at least one stamping_details row that is active,
    ''' unsold and has stampstatus=1. Loadmodelforstamping and Loadmeslnoforstamping repeat the same
    ''' three flags, so each narrower list only offers values the wider one already allowed.
    ''' </summary>
    Public Function LoadCompanyforstamping() As ArrayList
        Dim cName As New ArrayList()
        ' soldstatus is set to 1 by removefromstamping and back to 0 by addintostamping or
        ' addintostampingold, so this list changes as sales are saved or undone.
        Dim cmd As New SqlCommand("select distinct(Company) from stamping_details where  SOLDSTATUS=0 and status=0 and stampstatus=1", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Edit-mode list. AND binds before OR, so a company qualifies if it has an active, stamped,
    ''' unsold row, or if it appears on an active machine_sale_details line of this invoice. The
    ''' second branch keeps companies whose machines are already on the invoice, and therefore
    ''' flagged sold, in the list.
    ''' </summary>
    Public Function LoadCompanyforstampingmodify(ByVal invoiceno As String) As ArrayList
        Dim cName As New ArrayList()
        Dim cmd As New SqlCommand("select distinct(Company) from stamping_details where  status=0 and stampstatus=1 and soldstatus=0 or company in(select company from machine_sale_details where invoiceno=@invoiceno and status=0)", con.sqlcon)
        ' Only the subquery reads @invoiceno. An invoice number with no active lines leaves just
        ' the unsold-stamped companies.
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Second step of the stamped chain: models of the chosen company that have an active, unsold
    ''' row with stampstatus=1. Company must match exactly as stored, because it is compared with =.
    ''' </summary>
    Public Function Loadmodelforstamping(ByVal company As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As New SqlCommand("select distinct(model) from stamping_details where status=0 and soldstatus=0 and stampstatus=1 and company=@company", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()

        Return cName
    End Function
    ''' <summary>
    ''' Edit-mode models: unsold stamped models of the company, plus the models on this invoice's
    ''' active sale lines.
    ''' </summary>
    Public Function Loadmodelforstampingmodify(ByVal company As String, ByVal invoice As String) As ArrayList
        Dim cName As New ArrayList
        ' UNION ALL keeps repeats, and the second SELECT has no DISTINCT. A model that is both in
        ' unsold stock and on the invoice, or on several invoice lines, comes back more than once.
        Dim cmd As New SqlCommand("select distinct(model) from stamping_details where status=0 and  stampstatus=1 and company=@company and soldstatus=0 union all select model from machine_sale_details where invoiceno=@invoiceno and status=0 and company=@company", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoice
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Last step of the stamped chain: the meslno values for one company and model that are still
    ''' active, unsold and stamped.
    ''' </summary>
    Public Function Loadmeslnoforstamping(ByVal company As String, ByVal model As String) As ArrayList
        Dim cName As New ArrayList
        ' Parameters are added in a different order from the placeholders in the text. SqlClient
        ' binds them by name, so the order does not matter.
        Dim cmd As New SqlCommand("select distinct(meslno) from stamping_details where status=0 and soldstatus=0 and stampstatus=1 and company=@company and model=@model", con.sqlcon)
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Edit-mode meslno list. It adds the meslno values already sold on this invoice for the same
    ''' company and model, because removefromstamping set soldstatus=1 on those and the first SELECT
    ''' no longer returns them.
    ''' </summary>
    Public Function Loadmeslnoforstampingmodify(ByVal company As String, ByVal model As String, ByVal invoiceno As String) As ArrayList
        Dim cName As New ArrayList
        ' UNION ALL without DISTINCT on the second part, so a meslno on more than one active line
        ' of the invoice is listed once per line.
        Dim cmd As New SqlCommand("select distinct(meslno) from stamping_details where status=0 and stampstatus=1 and company=@company and model=@model and soldstatus=0 union all select meslno from machine_sale_details where invoiceno=@invoiceno and status=0 and company=@company and model=@model", con.sqlcon)
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Companies with active, unsold machine_stock rows. TrnType narrows the rows by stock kind:
    ''' exactly "ManuFact", exactly "Dealer", or any other value (including Nothing) for no
    ''' narrowing.
    ''' </summary>
    Public Function LoadCompanyfornonstamping(ByVal TrnType As String) As ArrayList
        Dim cName As New ArrayList()
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim Query As String
        ' String comparison is case-sensitive under the default Option Compare, so "manufact"
        ' takes the unfiltered Else branch.
        If TrnType = "ManuFact" Then
            ' ManuFact keeps rows whose stocktype is 'op' or 'MF'.
            Query = "select distinct(Company) from machine_stock where status=0 and soldstatus=0 and (stocktype='op' or stocktype='MF') "
        ElseIf TrnType = "Dealer" Then
            ' Dealer keeps 'op' rows or rows with a pdate, so a row with stocktype 'MF' and a
            ' pdate still qualifies here.
            Query = "select distinct(Company) from machine_stock where status=0 and soldstatus=0 and (stocktype='op' or pdate is not null) "
        Else
            Query = "select distinct(Company) from machine_stock where status=0 and soldstatus=0  "
        End If
        cmd = New SqlCommand(Query, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        reader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Takes no TrnType, so it lists every unsold model of the company even after
    ''' LoadCompanyfornonstamping narrowed the companies. Loadmeslnofornonstamping applies the
    ''' TrnType test again at the meslno level.
    ''' </summary>
    Public Function Loadmodelfornonstamping(ByVal company As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As New SqlCommand("select distinct(model) from machine_stock where soldstatus=0 and  status=0 and company=@company ", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()

        Return cName


    End Function
    ''' <summary>
    ''' Builds one of seven queries for unsold active meslno values of a company and model. With
    ''' Mode empty, machines that already have an open stamping request or an active stamped row for
    ''' that model are left out. With Mode "Sale", only the TrnType stock filter applies. Any other
    ''' Mode is used as a stampingrequest reqid whose unstamped entries are added to the list. Every
    ''' branch ends with ORDER BY 1, so results are sorted by meslno.
    ''' </summary>
    Public Function Loadmeslnofornonstamping(ByVal company As String, ByVal model As String, ByVal Mode As String, ByVal TrnType As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        Dim Query As String
        ' In VB a Nothing string compares equal to "", so a Mode of Nothing also takes this
        ' branch.
        If Mode = "" Then
            If TrnType = "ManuFact" Then
                ' ManuFact: 'op' or 'MF' stock, excluding machine_id values with an active
                ' stampingrequest under the same company column, and those already stamped
                ' (stampstatus=1) for this model.
                Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model and (stocktype='op' or stocktype='MF' ) and machine_id not in(SELECT distinct machine_id FROM stampingrequest WHERE (status = 0) and company=@company and model=@model)AND (machine_id NOT IN (SELECT DISTINCT machine_id  FROM stamping_details WHERE        (status = 0) AND (stampstatus = 1) AND (machine_stock.company = @company) AND (model = @model))) order by 1  "
            ElseIf TrnType = "Dealer" Then
                ' Dealer: 'op' stock or rows with a pdate. The stampingrequest exclusion matches
                ' through that table's make column instead of company.
                Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model and (stocktype='op' or  pdate is not null  ) and machine_id not in(SELECT distinct machine_id FROM stampingrequest WHERE (status = 0) and stampingrequest.make=@company and stampingrequest.model=@model) AND machine_id NOT IN (SELECT DISTINCT machine_id  FROM stamping_details WHERE        (status = 0) AND (stampstatus = 1) AND (machine_stock.company = @company) AND (model = @model))order by 1  "
            Else
                ' Other TrnType values: no stocktype filter. The stampingrequest exclusion
                ' compares meslno instead of machine_id, so a request is recognised by its meslno
                ' text.
                Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model and meslno not in(SELECT distinct meslno FROM stampingrequest WHERE (status = 0) and company=@company and model=@model)AND (machine_id NOT IN (SELECT DISTINCT machine_id  FROM stamping_details WHERE        (status = 0) AND (stampstatus = 1) AND (machine_stock.company = @company) AND (model = @model))) order by 1   "
            End If
        Else
            If Mode = "Sale" Then
                If TrnType = "ManuFact" Then
                    ' Sale mode uses the same stocktype narrowing as the list of companies, but
                    ' does not look at stampingrequest or stamping_details at all.
                    Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model and (stocktype='op' or stocktype='MF') order by 1  "
                ElseIf TrnType = "Dealer" Then
                    Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model and (stocktype='op' or  pdate is not null) order by 1  "
                Else
                    Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model order by 1  "
                End If
            Else
                ' Any other Mode: unsold stock plus the meslno values of stampingrequest rows with
                ' reqid = Mode and stampstatus=0. UNION ALL keeps a meslno that appears in both
                ' parts twice, and ORDER BY 1 sorts the combined result.
                Query = "select distinct(meslno) from machine_stock where status=0 and soldstatus=0   and company=@company and model=@model union all (SELECT  distinct meslno FROM stampingrequest WHERE (status = 0) and make=@company and model=@model and reqid=@reqid and stampstatus=0 ) order by 1 "
            End If
        End If

        ' Every path above assigns Query, so the command always has text.
        cmd = New SqlCommand(Query, con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        ' @reqid is bound on every path. If(Mode, "") sends Mode itself unless it is Nothing, so
        ' in the last branch Mode carries the reqid; for example, Mode "R15" adds that request's
        ' unstamped entries. Parameters that a query text does not name are ignored by the server.
        cmd.Parameters.Add("@reqid", SqlDbType.VarChar, 500).Value = If(Mode, "")

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        reader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function

    ''' <summary>
    ''' Edit-mode companies for unstamped stock: AND binds before OR, so it returns companies with
    ''' unsold active stock, or companies on active dcqueue rows for this invoice.
    ''' </summary>
    Public Function LoadCompanyfornonstampingmodify(ByVal invoiceno As String) As ArrayList
        Dim cName As New ArrayList()
        ' This list reads dcqueue, whereas Loadmeslnofornonstampingmodify also reads
        ' machine_sale_details, so an invoice with lines only in machine_sale_details adds nothing
        ' here.
        Dim cmd As New SqlCommand("select distinct(Company) from machine_stock where status=0 and   soldstatus=0 or company in(select company from dcqueue where invoiceno=@invoiceno and status=0) ", con.sqlcon)

        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Models for the chosen company: unsold active stock of that company, or a model named on this
    ''' invoice's active dcqueue rows for that company. Because AND binds before OR, a stock row of
    ''' any company qualifies in the second branch when its model text matches.
    ''' </summary>
    Public Function Loadmodelfornonstampingmodify(ByVal company As String, ByVal invoiceno As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As New SqlCommand("select distinct(model) from machine_stock where  status=0 and company=@company  and soldstatus=0 or model in(select model  from dcqueue where invoiceno=@invoiceno and status=0 and company=@company) ", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Edit-mode meslno list with three OR branches after the AND group. A stock row qualifies
    ''' through the unsold test, or when its meslno is on this invoice in dcqueue, or in
    ''' machine_sale_details, for the same company and model. The outer row is matched on meslno
    ''' alone in the last two branches.
    ''' </summary>
    Public Function Loadmeslnofornonstampingmodify(ByVal company As String, ByVal model As String, ByVal invoiceno As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As New SqlCommand("select distinct(meslno) from machine_stock where status=0  and company=@company and model=@model and soldstatus=0 or meslno in(select meslno from dcqueue where invoiceno=@invoiceno and status=0 and company=@company and model=@model) or  meslno in(select meslno from machine_sale_details where invoiceno=@invoiceno and status=0 and company=@company and model=@model) ", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Next dcqueuemaster number: highest slno plus one, returned as text. With slno values up to
    ''' 41 it returns "42"; on an empty table MAX yields NULL, which arrives as DBNull, and the
    ''' result is "1".
    ''' </summary>
    Public Function fetchinvoicedc() As String
        Dim invoiceno As String
        qry = "select  max(slno) from dcqueuemaster"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' The value is read and the connection closed before any insert uses the number, so two
        ' entries made at the same time can both get the same next value.
        Dim iValue As Object = cmd.ExecuteScalar()
        If iValue Is DBNull.Value Then
            invoiceno = 1
        Else
            invoiceno = iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Next type-8b sale number as "B" followed by a number. The query strips the first character
    ''' of each active 8b invoiceno and casts the rest to int. Existing "B7" and "B12" give MAX 12
    ''' and return "B13".
    ''' </summary>
    Public Function fetchinvoice8b(ByVal start As Integer) As String
        Dim invoiceno As String
        ' Every active type-8b invoiceno must be one leading character followed by digits;
        ' otherwise the CAST raises an SQL error and ExecuteScalar throws.
        qry = "select MAX(CAST(SUBSTRING(INVOICEno, 2, LEN(INVOICEno)) AS int)) from machine_sale_master where status=0 and type='8b'"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim iValue As Object = cmd.ExecuteScalar()
        ' Or does not short-circuit, but both tests are plain reference checks. MAX over no rows
        ' comes back as DBNull, which selects this branch.
        If iValue Is DBNull.Value Or iValue Is Nothing Then
            ' & binds looser than +, so this is "B" & (1 + start). With start 100 and no 8b rows
            ' the first number is "B101". Once any active 8b row exists, start is ignored.
            invoiceno = "B" & 1 + start
        Else
            ' iValue is an Object holding the int MAX. Late-bound + 1 yields the next integer,
            ' which & turns into text.
            invoiceno = "B" & iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Numeric twin of fetchinvoice8b: the same MAX query, returning the number without the "B". It
    ''' is used where the inno column is filled, so both calls must see the same rows to agree.
    ''' </summary>
    Public Function fetchinno8b(ByVal start As Integer) As Integer
        Dim invoiceno As String
        qry = "select MAX(CAST(SUBSTRING(INVOICEno, 2, LEN(INVOICEno)) AS int)) from machine_sale_master where status=0 and type='8b'"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim iValue As Object = cmd.ExecuteScalar()
        If iValue Is DBNull.Value Or iValue Is Nothing Then
            ' invoiceno is declared String, so the sum is stored as text and converted back to
            ' Integer on return. With start 100 and no rows the result is 101.
            invoiceno = 1 + start
        Else
            invoiceno = iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Numeric counterpart for type '8' invoices. It reads the same active type-8 rows as
    ''' fetchinvoice8, so the number it returns matches the digits after the "A" there.
    ''' </summary>
    Public Function fetchinno8(ByVal Start As Integer) As Integer
        Dim invoiceno As String
        qry = "select MAX(CAST(SUBSTRING(INVOICEno, 2, LEN(INVOICEno)) AS int)) from machine_sale_master  where type='8' and status=0"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim iValue As Object = cmd.ExecuteScalar()
        ' On an empty or all-inactive type-8 set the result is Start + 1. Otherwise Start has no
        ' effect and the result is MAX + 1.
        If iValue Is DBNull.Value Or iValue Is Nothing Then
            invoiceno = 1 + Start
        Else
            invoiceno = iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Builds the next type-8 number with an "A" prefix. Its query and result are identical to
    ''' fetchinvoice8, so either can be called with the same outcome.
    ''' </summary>
    Public Function fetchinvoice_one_inv(ByVal start As Integer) As String
        Dim invoiceno As String
        qry = "select MAX(CAST(SUBSTRING(INVOICEno, 2, LEN(INVOICEno)) AS int)) from machine_sale_master where status=0 and type='8' "
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim iValue As Object = cmd.ExecuteScalar()
        If iValue Is DBNull.Value Or iValue Is Nothing Then
            ' With start 0 and no active type-8 rows the first number is "A1". With "A9" as the
            ' highest, the next is "A10"; MAX compares the cast ints, not the text.
            invoiceno = "A" & 1 + start
        Else
            invoiceno = "A" & iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Next type-8 invoice number with prefix "A". Only status=0 rows take part in MAX, so rows
    ''' whose status has been set to another value do not raise the next number.
    ''' </summary>
    Public Function fetchinvoice8(ByVal start As Integer) As String
        Dim invoiceno As String
        qry = "select MAX(CAST(SUBSTRING(INVOICEno, 2, LEN(INVOICEno)) AS int)) from machine_sale_master where status=0 and type='8' "
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim iValue As Object = cmd.ExecuteScalar()
        If iValue Is DBNull.Value Or iValue Is Nothing Then
            invoiceno = "A" & 1 + start
        Else
            invoiceno = "A" & iValue + 1
        End If
        con.sqlcon.Close()
        Return invoiceno
    End Function
    ''' <summary>
    ''' Distinct distributer names from salesaccounts for one typ value, for a text box's
    ''' autocomplete. insertsalesaccountRCT writes typ=1, so autocompletename(1) includes the names
    ''' it stored.
    ''' </summary>
    Public Function autocompletename(ByVal typ As Integer) As AutoCompleteStringCollection
        Dim dataset As AutoCompleteStringCollection = New AutoCompleteStringCollection
        ' typ is an Integer, so the text appended is always a number such as "1".
        Dim cmd As New SqlCommand("select distinct(distributer) from salesaccounts where typ=" & typ, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' CStr of a DBNull throws, so a NULL distributer in the selected rows ends the method
            ' with an exception.
            dataset.Add(CStr(reader.Item(0)))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return dataset
    End Function
    ''' <summary>
    ''' Combines place names from the machine and spares purchase masters into one autocomplete
    ''' source. Distinct is applied per table only, so a place present in both tables is added
    ''' twice.
    ''' </summary>
    Public Function AutoCompleteplace() As AutoCompleteStringCollection
        ' Any failure in either query is caught below. The Catch is empty and the function then
        ' ends without a Return, so the caller gets Nothing instead of a partial collection.
        Try
            Dim dataset As AutoCompleteStringCollection = New AutoCompleteStringCollection
            Dim cmd As New SqlCommand("select distinct(place) from  mechine_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader
            While reader.Read
                dataset.Add(CStr(reader.Item(0)))
            End While
            reader.Close()
            con.sqlcon.Close()
            ' The connection was closed just above, so this check reopens it for the spares query.
            Dim cmd2 As New SqlCommand("select distinct(place) from  spares_purchase_master", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim reader2 As SqlDataReader
            reader2 = cmd2.ExecuteReader
            While reader2.Read
                dataset.Add(CStr(reader2.Item(0)))
            End While
            reader2.Close()
            con.sqlcon.Close()
            Return dataset
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Distinct bank names from bank_details for autocomplete, skipping NULL values so CStr never
    ''' sees a DBNull.
    ''' </summary>
    Public Function autocompletebankname() As AutoCompleteStringCollection
        Dim dataset As AutoCompleteStringCollection = New AutoCompleteStringCollection
        qry = "select distinct(bank) from bank_details"
        Dim cmd As New SqlCommand(qry, con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' The empty Then part makes NULL rows a no-op.
            If reader.Item(0) Is DBNull.Value Then
            Else
                dataset.Add(CStr(reader.Item(0)))
            End If
        End While
        reader.Close()
        con.sqlcon.Close()
        Return dataset
    End Function
    ''' <summary>
    ''' Active panchayath names for an autocomplete text box. A NULL panchayath would make CStr
    ''' throw.
    ''' </summary>
    Public Function autocompletepanchayath() As AutoCompleteStringCollection
        Dim dataset As AutoCompleteStringCollection = New AutoCompleteStringCollection
        Dim cmd As New SqlCommand("select distinct(panchayath) from lmo_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            dataset.Add(CStr(reader.Item(0)))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return dataset
    End Function
    ''' <summary>
    ''' The same query as autocompletepanchayath, returned as an ArrayList of raw values. NULLs stay
    ''' in the list as DBNull instead of throwing.
    ''' </summary>
    Public Function retrevePanchayath() As ArrayList
        Dim dataset As New ArrayList
        Dim cmd As New SqlCommand("select distinct(panchayath) from lmo_details where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            dataset.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return dataset
    End Function
    ''' <summary>
    ''' Returns the contact and tax columns of the most recent customer_records row for an exact
    ''' name, chosen as the one with the highest slno among rows with that name.
    ''' </summary>
    Public Function fetchaddressdetails(ByVal customer As String) As DataTable
        Dim dt As New DataTable
        ' The subquery ignores status, so the latest row is picked even if a later method marked
        ' it status=1. No match returns an empty table, not an error.
        Dim da As New SqlDataAdapter("SELECT         address, place, PHONE, tin, cst, CustID, cu_gst FROM customer_records WHERE        (name = @customer) AND (slno = (SELECT        MAX(slno) AS Expr1  FROM            customer_records AS customer_records_1 WHERE        (name = @customer)))", con.sqlcon)
        da.SelectCommand.Parameters.Add("@customer", SqlDbType.VarChar, 500).Value = customer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' SqlDataAdapter.Fill leaves a connection open when it found it open, and the connection
        ' was opened just above, so con.sqlcon is still open when this method returns.
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the lmo and lmoregion of active lmo_details rows for a panchayath.
    ''' </summary>
    Public Function fetchlmodetails(ByVal panchayath As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select lmo,lmoregion from lmo_details where panchayath=@panchayath and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        ' With no matching row, Rows(0) throws. If the first row's lmo is NULL, the empty Then
        ' lets the function end and it returns Nothing.
        If dt.Rows(0).Item(0) Is DBNull.Value Then
        Else
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Checks a company/model/meslno against stamping_details rows with status=1, then against
    ''' active machine_stock through Company_ModelAndMeslnoCheckD. Nothing means found; a text
    ''' result is the message from that second check.
    ''' </summary>
    Public Function Company_ModelAndMeslnoCheckS(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim result As String
        Dim cmd As New SqlCommand("select company,model,meslno from stamping_details where status=1", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        If reader.HasRows Then
            While reader.Read
                ' company and model are compared as stored, while meslno is compared after UCase,
                ' so "ab12" matches "AB12" but a company differing in case does not. And evaluates
                ' all three comparisons on every row.
                If company = reader.Item(0) And model = reader.Item(1) And UCase(meslno) = UCase(reader.Item(2)) Then
                    reader.Close()
                    ' This early exit closes the reader but leaves con.sqlcon open for the next
                    ' caller.
                    Return Nothing
                End If
            End While
        End If
        reader.Close()
        con.sqlcon.Close()
        ' Reached only when no status=1 stamping row matched. Whatever the stock check returns
        ' becomes this method's result.
        result = Company_ModelAndMeslnoCheckD(company, model, meslno)
        Return result
    End Function
    ''' <summary>
    ''' Scans every active machine_stock row in code, comparing company, model and meslno
    ''' case-insensitively. It returns Nothing on the first full match and "Invalid machine model"
    ''' when nothing matched or the table is empty.
    ''' </summary>
    Public Function Company_ModelAndMeslnoCheckD(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim result As String
        Dim cmd As New SqlCommand("SELECT  company,model,meslno FROM machine_stock where status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        If reader.HasRows Then
            While reader.Read
                ' UCase on both sides makes "Abc" and "ABC" equal for all three fields.
                If UCase(company) = UCase(reader.Item(0)) And UCase(model) = UCase(reader.Item(1)) And UCase(meslno) = UCase(reader.Item(2)) Then
                    reader.Close()
                    Return Nothing
                Else
                    ' Set on each non-matching row and overwritten on nothing else, so after the
                    ' loop it holds the message only when no row matched.
                    result = "Invalid machine model"
                End If
            End While
        Else
            result = "Invalid machine model"
        End If
        reader.Close()
        con.sqlcon.Close()
        Return result
    End Function
    ''' <summary>
    ''' Capacity of one company/model from mechine_details. If several active rows match, the last
    ''' one read wins; with none the result stays 0.
    ''' </summary>
    Public Function FetchCapacity(ByVal company As String, ByVal model As String) As Double
        Dim cap As Double
        Dim cmd As New SqlCommand("select capacity from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' The Object is converted to Double on assignment, so a NULL capacity raises an
            ' InvalidCastException.
            cap = (reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cap
    End Function
    ''' <summary>
    ''' Same lookup as FetchCapacity for the guaranty column: last active matching row wins, no
    ''' match gives 0, and NULL raises on conversion.
    ''' </summary>
    Public Function FetchGuaranty(ByVal company As String, ByVal model As String) As Double
        Dim guaranty As Double
        Dim cmd As New SqlCommand("select guaranty from mechine_details where status=0 and company=@company and model=@model", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            guaranty = (reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return guaranty
    End Function
    ''' <summary>
    ''' Stamping date text for one machine from active stamping_details rows. It returns "" when
    ''' there is no row or the value is NULL, and the last row's value when there are several.
    ''' </summary>
    Public Function FetchStampingDate(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Dim cmd As New SqlCommand("select stampdate from stamping_details where status=0 and company=@company and Meslno=@meslno and Model=@model", con.sqlcon)
        Dim sdate As String
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        If reader.HasRows Then
            While reader.Read
                ' DBNull.ToString is the empty string, so the assignment below gives the same ""
                ' for a NULL date. The text format of a real date follows the DateTime's ToString
                ' under the current culture.
                If reader.Item(0) Is DBNull.Value Then
                    sdate = ""
                End If
                sdate = reader.Item(0).ToString
            End While
        Else
            sdate = ""
        End If
        reader.Close()
        con.sqlcon.Close()
        Return sdate
    End Function
    ''' <summary>
    ''' Certificate number for one machine. No matching row gives "". Any exception, including
    ''' opening the connection, is caught by the empty Catch, and the function then returns Nothing.
    ''' </summary>
    Public Function Fetchcertificateno(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Try
            Dim cmd As New SqlCommand("select certno from stamping_details where status=0 and company=@company and Meslno=@meslno and Model=@model", con.sqlcon)
            Dim sdate As String
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.HasRows Then
                While reader.Read
                    ' Assigning a DBNull to a String throws, so a NULL certno ends in the Catch
                    ' and the caller gets Nothing.
                    sdate = reader.Item(0)
                End While
            Else
                sdate = ""
            End If
            reader.Close()
            con.sqlcon.Close()
            Return sdate
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Balance of an active sundry_details row for this name and type. The last row read wins, and
    ''' no row gives 0.
    ''' </summary>
    Public Function fetcholdbalance(ByVal dealer As String, ByVal type As String) As Double
        Dim bal As Double = 0.0
        Dim cmd As New SqlCommand("select bal from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        ' @dealer is declared with size 300 while @type uses 500; the size only limits the text
        ' sent.
        Dim param1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        param1.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' A NULL bal cannot convert to Double and throws here; fetchcreditlimit checks for
            ' this case.
            bal = reader.Item(0)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Credit limit for a name and type. No row or a NULL value gives 0.0; with several rows the
    ''' last read decides.
    ''' </summary>
    Public Function fetchcreditlimit(ByVal dealer As String, ByVal type As String) As Double
        Dim bal As Double = 0.0
        Dim cmd As New SqlCommand("select creditlimit from sundry_details where  name=@dealer and status=0 and type=@type", con.sqlcon)
        Dim param1 As SqlParameter = cmd.Parameters.Add("@dealer", SqlDbType.VarChar, 300)
        param1.Value = dealer
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' IsDBNull keeps a NULL creditlimit from reaching the Double conversion.
            If IsDBNull(reader.Item(0)) Then
                bal = 0.0
            Else
                bal = reader.Item(0)
            End If
        End While
        reader.Close()
        con.sqlcon.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Returns 1 if an active lmo_details row matches all three values exactly, otherwise 0. There
    ''' is no As clause, so the result is an Object holding the Integer.
    ''' </summary>
    Public Function checklmoexists(ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String)
        Dim cmd As New SqlCommand("select panchayath,lmo,lmoregion from lmo_details where  status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' Each comparison is late-bound between the column value and a String. A NULL in any
            ' of the three columns of a row can make that comparison throw.
            If reader.Item(0) = panchayath And reader.Item(1) = lmo And reader.Item(2) = lmoregion Then
                reader.Close()
                ' This path closes the reader but returns before closing con.sqlcon.
                Return 1
            End If
        End While
        reader.Close()
        con.sqlcon.Close()
        Return 0
    End Function
    ''' <summary>
    ''' Transactional version of checklmoexists, run on the caller's connection and transaction so
    ''' it sees rows that the same transaction has written but not committed.
    ''' </summary>
    Public Function checklmoexiststrans(ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction)
        Dim found As Integer
        Dim cmd As New SqlCommand("select panchayath,lmo,lmoregion from lmo_details where  status=0", con1, trans)
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            If reader.Item(0) = panchayath And reader.Item(1) = lmo And reader.Item(2) = lmoregion Then
                found = 1
                Exit While
            End If
            ' Reset on every non-matching row, but Exit While leaves the loop right after a match,
            ' so a match is never overwritten. An empty table leaves found at its default 0.
            found = 0
        End While
        reader.Close()
        Return found
    End Function
    ''' <summary>
    ''' Inserts the sale header into machine_sale_master within the caller's transaction and returns
    ''' the inserted row count, which is 1 on success. Any SQL error propagates, so the caller can
    ''' roll the transaction back.
    ''' </summary>
    Public Function insertmachinemaster(ByVal invoiceno As String, ByVal type As String, ByVal customer As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal mobile As String, ByVal cst As String, ByVal tin As String, ByVal saledate As Date, ByVal saletype As String, ByVal taxamt As Double, ByVal cess As Double, ByVal total As Double, ByVal discount As Double, ByVal granttotal As Double, ByVal paidamt As Double, ByVal netamt As Double, ByVal balamt As Double, ByVal lmo As String, ByVal lmoregion As String, ByVal panchayath As String, ByVal executive As String, ByVal inno As Integer, ByVal mode As String, ByVal cno As String, ByVal camt As Double, ByVal bank As String, ByVal chdate As Date, ByVal warantystatus As String, ByVal oldbalance As Double, ByVal exchange As String, ByVal paymode As String, ByVal payday As String, ByVal installamt As Double, ByVal choice As String, ByVal sstate As String, ByVal fright As Double, ByVal checkstate As Integer, ByVal branch As String, ByVal accno As String, ByVal macid As String, ByVal uid As String, ByVal companyname As String, ByVal NameInPrint As String, ByVal AddressInPrint As String, ByVal Temp_InvoiceNo As String, ByVal CustId As String, ByVal Rounded As Double, ByVal Stamping As Double, ByVal forwarding As Double, ByVal cgst As Double, ByVal sgst As Double, ByVal gst As String, ByVal state As String, ByVal stcode As String, ByVal adv_settings As String, ByVal tcs As Double, ByVal tds As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' The parameter-to-column mapping is not one to one by name: sstate goes to state, state
        ' to cu_state, stcode to cu_st_code, gst to cu_gst, choice to s_choice, and Rounded to
        ' Rounded through @Rounding. When reordering, keep these pairs together.
        Dim cmd As New SqlCommand("INSERT INTO machine_sale_master(invoiceno,type, customer, address,place,phone,mobile,cst,tin, saledate, saletype, taxamt, cess, total, discount, netamt, granttotal, paidamt, balamt,lmo,lmoregion,panchayath,executive,inno,mode,cno,camt,bank,chdate,warantystatus,oldbalance,exchange,paymode,payday,installamt,s_choice,state,fright,checkstate,branch,accno,macid,uid,companyname,NameInPrint,AddressInPrint,Temp_InvoiceNo,CustID,forwarding,Stamping,Rounded,cgst,sgst,cu_gst, cu_state, cu_st_code,adv_settings,TCS,TDS)VALUES(@invoiceno,@type, @customer, @address,@place,@phone,@mobile,@cst,@tin, @saledate, @saletype, @taxamt, @cess, @total, @discount, @netamt, @granttotal, @paidamt, @balamt,@lmo,@lmoregion,@panchayath,@executive,@inno,@mode,@cno,@camt,@bank,@chdate,@warantystatus,@oldbalance,@exchange,@paymode,@payday,@installamt,@s_choice,@state,@fright,@checkstate,@branch,@accno,@macid,@uid,@companyname,@NameInPrint,@AddressInPrint,@Temp_InvoiceNo,@CustID,@forwarding,@Stamping,@Rounding,@cgst,@sgst,@cu_gst, @cu_state, @cu_st_code,@adv_settings,@TCS,@TDS)", con1, trans)
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 300).Value = executive
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.VarChar, 300).Value = payday
        cmd.Parameters.Add("@installamt", SqlDbType.Money, 300).Value = installamt
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 300).Value = customer
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@exchange", SqlDbType.VarChar, 300).Value = exchange
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 300).Value = mobile
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        ' saledate and chdate are sent as DateTime. A Date below the SQL Server datetime range,
        ' such as an unset default Date, fails when the command is executed.
        cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 200).Value = saledate
        cmd.Parameters.Add("@saletype", SqlDbType.VarChar, 200).Value = saletype
        cmd.Parameters.Add("@taxamt", SqlDbType.Money, 200).Value = taxamt
        cmd.Parameters.Add("@cess", SqlDbType.Float, 200).Value = cess
        cmd.Parameters.Add("@total", SqlDbType.Money, 200).Value = total
        cmd.Parameters.Add("@inno", SqlDbType.BigInt, 200).Value = inno
        cmd.Parameters.Add("@discount", SqlDbType.Money, 200).Value = discount
        cmd.Parameters.Add("@fright", SqlDbType.Money, 200).Value = fright
        cmd.Parameters.Add("@netamt", SqlDbType.Money, 200).Value = netamt
        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 200).Value = granttotal
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 200).Value = paidamt
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 200).Value = balamt
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 100).Value = oldbalance
        cmd.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@warantystatus", SqlDbType.VarChar, 500).Value = warantystatus
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = choice
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = sstate
        ' checkstate is an Integer sent as a Bit.
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 500).Value = checkstate
        cmd.Parameters.Add("@macid", SqlDbType.VarChar, 500).Value = macid
        cmd.Parameters.Add("@uid", SqlDbType.VarChar, 500).Value = uid
        cmd.Parameters.Add("@companyname", SqlDbType.VarChar, 1500).Value = companyname
        cmd.Parameters.Add("@NameInPrint", SqlDbType.VarChar, 500).Value = NameInPrint
        cmd.Parameters.Add("@AddressInPrint", SqlDbType.VarChar, 500).Value = AddressInPrint
        cmd.Parameters.Add("@Temp_InvoiceNo", SqlDbType.VarChar, 500).Value = Temp_InvoiceNo
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustId
        cmd.Parameters.Add("@forwarding", SqlDbType.Money, 200).Value = forwarding
        cmd.Parameters.Add("@Stamping", SqlDbType.Money, 200).Value = Stamping
        cmd.Parameters.Add("@Rounding", SqlDbType.Money, 200).Value = Rounded
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 100).Value = cgst
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 100).Value = sgst
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv_settings", SqlDbType.VarChar, 50).Value = adv_settings
        cmd.Parameters.Add("@TCS", SqlDbType.Money, 200).Value = tcs
        cmd.Parameters.Add("@TDS", SqlDbType.Money, 200).Value = tds
        Dim i As Integer
        ' Runs on con1 inside trans. This method neither opens nor commits, so the row exists only
        ' if the caller later commits.
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Rewrites an active sale header in place, matched by invoiceno and status=0, and returns the
    ''' count of rows changed; 0 means no active header carries that number.
    ''' </summary>
    Public Function updatemachinemaster(ByVal invoiceno As String, ByVal type As String, ByVal customer As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal mobile As String, ByVal cst As String, ByVal tin As String, ByVal saledate As Date, ByVal saletype As String, ByVal taxamt As Double, ByVal cess As Double, ByVal total As Double, ByVal discount As Double, ByVal granttotal As Double, ByVal paidamt As Double, ByVal netamt As Double, ByVal balamt As Double, ByVal lmo As String, ByVal lmoregion As String, ByVal panchayath As String, ByVal executive As String, ByVal inno As Integer, ByVal mode As String, ByVal cno As String, ByVal camt As Double, ByVal bank As String, ByVal chdate As Date, ByVal warantystatus As String, ByVal oldbalance As Double, ByVal exchange As String, ByVal paymode As String, ByVal payday As String, ByVal installamt As Double, ByVal choice As String, ByVal sstate As String, ByVal fright As Double, ByVal checkstate As Integer, ByVal branch As String, ByVal accno As String, ByVal CustID As String, ByVal cgst As Double, ByVal sgst As Double, ByVal gst As String, ByVal state As String, ByVal stcode As String, ByVal adv_settings As String, ByVal tcs As Double, ByVal tds As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' inno, macid, uid, companyname, NameInPrint, AddressInPrint, Temp_InvoiceNo, forwarding,
        ' Stamping and Rounded are not in the SET list, so those columns keep the values written
        ' by insertmachinemaster.
        Dim cmd As New SqlCommand("update machine_sale_master  set type=@type, customer=@customer, address=@address,place=@place,phone=@phone,mobile=@mobile,cst=@cst,tin=@tin, saledate=@saledate, saletype=@saletype, taxamt=@taxamt, cess=@cess, total=@total, discount=@discount, netamt=@netamt, granttotal=@granttotal, paidamt=@paidamt, balamt=@balamt,lmo=@lmo,lmoregion=@lmoregion,panchayath=@panchayath,executive=@executive,mode=@mode,cno=@cno,camt=@camt,bank=@bank,chdate=@chdate,warantystatus=@warantystatus,oldbalance=@oldbalance,exchange=@exchange,paymode=@paymode,payday=@payday,installamt=@installamt,s_choice=@s_choice,state=@state,fright=@fright,checkstate=@checkstate,branch=@branch,accno=@accno,CustID=@CustID,cgst=@cgst,sgst=@sgst,cu_gst=@cu_gst, cu_state=@cu_state, cu_st_code=@cu_st_code,adv_settings=@adv_settings,TCS=@TCS,TDS=@TDS where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 300).Value = executive
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.VarChar, 300).Value = payday
        cmd.Parameters.Add("@installamt", SqlDbType.Money, 300).Value = installamt
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 300).Value = customer
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@exchange", SqlDbType.VarChar, 300).Value = exchange
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 300).Value = type
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 300).Value = mobile
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 200).Value = saledate
        cmd.Parameters.Add("@saletype", SqlDbType.VarChar, 200).Value = saletype
        cmd.Parameters.Add("@taxamt", SqlDbType.Money, 200).Value = taxamt
        cmd.Parameters.Add("@cess", SqlDbType.Float, 200).Value = cess
        cmd.Parameters.Add("@total", SqlDbType.Money, 200).Value = total
        cmd.Parameters.Add("@inno", SqlDbType.BigInt, 200).Value = inno
        cmd.Parameters.Add("@discount", SqlDbType.Money, 200).Value = discount
        cmd.Parameters.Add("@fright", SqlDbType.Money, 200).Value = fright
        cmd.Parameters.Add("@netamt", SqlDbType.Money, 200).Value = netamt
        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 200).Value = granttotal
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 200).Value = paidamt
        cmd.Parameters.Add("@balamt", SqlDbType.Money, 200).Value = balamt
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 500).Value = lmoregion
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = panchayath
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 100).Value = oldbalance
        cmd.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@warantystatus", SqlDbType.VarChar, 500).Value = warantystatus
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 500).Value = choice
        cmd.Parameters.Add("@state", SqlDbType.VarChar, 500).Value = sstate
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 500).Value = checkstate
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        cmd.Parameters.Add("@cgst", SqlDbType.Money, 100).Value = cgst
        cmd.Parameters.Add("@sgst", SqlDbType.Money, 100).Value = sgst
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 50).Value = gst
        cmd.Parameters.Add("@cu_state", SqlDbType.VarChar, 50).Value = state
        cmd.Parameters.Add("@cu_st_code", SqlDbType.VarChar, 50).Value = stcode
        cmd.Parameters.Add("@adv_settings", SqlDbType.VarChar, 50).Value = adv_settings
        cmd.Parameters.Add("@TCS", SqlDbType.Money, 200).Value = tcs
        cmd.Parameters.Add("@TDS", SqlDbType.Money, 200).Value = tds
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Customer name on the active header of an invoice. No match leaves the String unassigned, so
    ''' the caller gets Nothing.
    ''' </summary>
    Public Function fetchname(ByVal invoiceno As String) As String
        Dim name As String
        Dim cmd As New SqlCommand("select customer from machine_sale_master where invoiceno=@invoiceno and status=0", con.sqlcon)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            name = (reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return name
    End Function
    ''' <summary>
    ''' Inserts one sale line into machine_sale_details inside the caller's transaction, and returns
    ''' 1 when the row is written.
    ''' </summary>
    Public Function insertsalereport(ByVal invoiceno As String, ByVal itemslno As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal price As Double, ByVal taxper As Double, ByVal taxamt As Double, ByVal netvalue As Double, ByVal warantystatus As String, ByVal certno As String, ByVal stampeddate As Date, ByVal capacity As String, ByVal garanty As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal choice As String, ByVal state As String, ByVal sdate As Date, ByVal Mclass As String, ByVal MachineID As String, ByVal LMO As String, ByVal LmoOffice As String, ByVal Circle As String, ByVal CGSTper As Double, ByVal CGSTamt As Double, ByVal SGSTper As Double, ByVal SGSTamt As Double, ByVal cess As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            ' LMO, LmoOffice and Circle land in prevlmo, prevpanchayath and prevlmocircle.
            ' fetchmachinefromdetails reads those three columns back for the invoice.
            Dim cmd As New SqlCommand("INSERT INTO machine_sale_details(invoiceno, ItemSlno, Company, Model, MeSlno, Price, TaxPer, TaxAmt, netvalue,warantystatus,certno,stampeddate,capacity,garanty,minvalue,maxvalue,sensitivity,s_choice,state,saledate,Mclass,Machine_ID,prevlmo,prevpanchayath,prevlmocircle,CGSTper,CGSTamt,SGSTper,SGSTamt,cess)VALUES(@invoiceno, @ItemSlno, @Company, @Model, @MeSlno,@Price, @TaxPer, @TaxAmt, @netvalue,@warantystatus,@certno,@stampeddate,@capacity,@garanty,@minvalue,@maxvalue,@sensitivity,@s_choice,@state,@saledate,@Mclass,@MachineID,@prevlmo,@prevpanchayath,@prevlmocircle,@CGSTper,@CGSTamt,@SGSTper,@SGSTamt,@cess)", con1, trans)
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
            cmd.Parameters.Add("@itemslno", SqlDbType.Int, 300).Value = itemslno
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
            cmd.Parameters.Add("@warantystatus", SqlDbType.VarChar, 300).Value = warantystatus
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
            cmd.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
            cmd.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
            cmd.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
            cmd.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
            cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
            cmd.Parameters.Add("@garanty", SqlDbType.VarChar, 300).Value = garanty
            cmd.Parameters.Add("@certno", SqlDbType.VarChar, 300).Value = certno
            ' This is the value that can push execution into the Catch below, where the shorter
            ' insert depends on whether it is in range.
            cmd.Parameters.Add("@stampeddate", SqlDbType.DateTime, 300).Value = stampeddate
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
            cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 300).Value = choice
            cmd.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = state
            cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 300).Value = sdate
            cmd.Parameters.Add("@Mclass", SqlDbType.VarChar, 300).Value = Mclass
            cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 300).Value = MachineID
            cmd.Parameters.Add("@prevlmo", SqlDbType.VarChar, 300).Value = LMO
            cmd.Parameters.Add("@prevpanchayath", SqlDbType.VarChar, 300).Value = LmoOffice
            cmd.Parameters.Add("@prevlmocircle", SqlDbType.VarChar, 300).Value = Circle
            cmd.Parameters.Add("@CGSTper", SqlDbType.Money).Value = CGSTper
            cmd.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = CGSTamt
            cmd.Parameters.Add("@SGSTper", SqlDbType.Money).Value = SGSTper
            cmd.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = SGSTamt
            cmd.Parameters.Add("@cess", SqlDbType.Money).Value = cess
            Dim i As Integer
            i = cmd.ExecuteNonQuery
            Return i
        Catch ex As Exception
            ' A shorter insert is tried only when stampeddate is below the range of SQL Server
            ' datetime; any other failure of the full insert goes to the caller. The shorter
            ' insert leaves out stampeddate, sensitivity, Machine_ID, the three prev* columns and
            ' the CGST/SGST columns. One such case is a stampeddate left at Date's default value:
            ' the first command fails before it is sent, and this one succeeds because it has no
            ' stampeddate.
            If stampeddate >= System.Data.SqlTypes.SqlDateTime.MinValue.Value Then
                Throw
            End If
            Dim cmd2 As New SqlCommand("INSERT INTO machine_sale_details(invoiceno, ItemSlno, Company, Model, MeSlno, Price, TaxPer, TaxAmt, netvalue,warantystatus,certno,capacity,garanty,minvalue,maxvalue,s_choice,state,saledate,Mclass,cess)VALUES(@invoiceno, @ItemSlno, @Company, @Model, @MeSlno,@Price, @TaxPer, @TaxAmt, @netvalue,@warantystatus,@certno,@capacity,@garanty,@minvalue,@maxvalue,@s_choice,@state,@saledate,@Mclass,@cess)", con1, trans)
            cmd2.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
            cmd2.Parameters.Add("@itemslno", SqlDbType.Int, 300).Value = itemslno
            cmd2.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
            cmd2.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
            cmd2.Parameters.Add("@warantystatus", SqlDbType.VarChar, 300).Value = warantystatus
            cmd2.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
            cmd2.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
            cmd2.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
            cmd2.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
            cmd2.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
            cmd2.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
            cmd2.Parameters.Add("@garanty", SqlDbType.VarChar, 300).Value = garanty
            cmd2.Parameters.Add("@certno", SqlDbType.VarChar, 300).Value = certno
            cmd2.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
            cmd2.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
            cmd2.Parameters.Add("@s_choice", SqlDbType.VarChar, 300).Value = choice
            cmd2.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = state
            cmd2.Parameters.Add("@saledate", SqlDbType.DateTime, 300).Value = sdate
            cmd2.Parameters.Add("@Mclass", SqlDbType.VarChar, 300).Value = Mclass
            cmd2.Parameters.Add("@cess", SqlDbType.VarChar, 300).Value = cess
            Dim j As Integer
            j = cmd2.ExecuteNonQuery
            Return j
        End Try


    End Function
    ''' <summary>
    ''' Variant of insertsalereport without certno or stampeddate, for lines that have no stamping
    ''' data. All other columns map as in the full insert.
    ''' </summary>
    Public Function insertsalereport2(ByVal invoiceno As String, ByVal itemslno As Integer, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal price As Double, ByVal taxper As Double, ByVal taxamt As Double, ByVal netvalue As Double, ByVal warantystatus As String, ByVal capacity As String, ByVal garanty As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal choice As String, ByVal state As String, ByVal sdate As Date, ByVal Mclass As String, ByVal MachineID As String, ByVal LMO As String, ByVal LmoOffice As String, ByVal Circle As String, ByVal CGSTper As Double, ByVal CGSTamt As Double, ByVal SGSTper As Double, ByVal SGSTamt As Double, ByVal cess As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' Any exception from the insert is swallowed by the empty Catch. The function then ends
        ' without a Return and yields 0, the same value a caller sees when no row is inserted.
        Try
            Dim cmd As New SqlCommand("INSERT INTO machine_sale_details(invoiceno, ItemSlno, Company, Model, MeSlno, Price, TaxPer, TaxAmt, netvalue,warantystatus,capacity,garanty,minvalue,maxvalue,sensitivity,s_choice,state,saledate,Mclass,Machine_ID,prevlmo,prevpanchayath,prevlmocircle,CGSTper,CGSTamt,SGSTper,SGSTamt,cess)VALUES(@invoiceno, @ItemSlno, @Company, @Model, @MeSlno,@Price, @TaxPer, @TaxAmt, @netvalue,@warantystatus,@capacity,@garanty,@minvalue,@maxvalue,@sensitivity,@s_choice,@state,@saledate,@Mclass,@MachineID,@prevlmo,@prevpanchayath,@prevlmocircle,@CGSTper,@CGSTamt,@SGSTper,@SGSTamt,@cess)", con1, trans)
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
            cmd.Parameters.Add("@itemslno", SqlDbType.Int, 300).Value = itemslno
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
            cmd.Parameters.Add("@warantystatus", SqlDbType.VarChar, 300).Value = warantystatus
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
            cmd.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
            cmd.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
            cmd.Parameters.Add("@taxamt", SqlDbType.Money, 300).Value = taxamt
            cmd.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
            cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
            cmd.Parameters.Add("@garanty", SqlDbType.VarChar, 300).Value = garanty
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
            cmd.Parameters.Add("@s_choice", SqlDbType.VarChar, 300).Value = choice
            cmd.Parameters.Add("@state", SqlDbType.VarChar, 300).Value = state
            cmd.Parameters.Add("@saledate", SqlDbType.DateTime, 300).Value = sdate
            cmd.Parameters.Add("@Mclass", SqlDbType.VarChar, 300).Value = Mclass
            cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 300).Value = MachineID
            cmd.Parameters.Add("@prevlmo", SqlDbType.VarChar, 300).Value = LMO
            cmd.Parameters.Add("@prevpanchayath", SqlDbType.VarChar, 300).Value = LmoOffice
            cmd.Parameters.Add("@prevlmocircle", SqlDbType.VarChar, 300).Value = Circle
            cmd.Parameters.Add("@CGSTper", SqlDbType.Money).Value = CGSTper
            cmd.Parameters.Add("@CGSTamt", SqlDbType.Money).Value = CGSTamt
            cmd.Parameters.Add("@SGSTper", SqlDbType.Money).Value = SGSTper
            cmd.Parameters.Add("@SGSTamt", SqlDbType.Money).Value = SGSTamt
            cmd.Parameters.Add("@cess", SqlDbType.Money).Value = cess
            Dim i As Integer
            i = cmd.ExecuteNonQuery
            Return i
        Catch ex As Exception
        End Try


    End Function
    ''' <summary>
    ''' Physically deletes every active line of the invoice inside the caller's transaction and
    ''' returns how many were removed. Other methods here retire rows by setting status=1 instead.
    ''' </summary>
    Public Function Deletesalesreport(ByVal invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("delete from machine_sale_details  where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Retires every active dcqueue row of the invoice by setting status=1. The returned count is
    ''' the number of rows that changed.
    ''' </summary>
    Public Function updatedcqueue(ByVal invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update dcqueue set status=1 where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Reads the machines and previous lmo values of an invoice's active sale lines inside the
    ''' caller's transaction, so rows written earlier in that transaction are included.
    ''' </summary>
    Public Function fetchmachinefromdetails(ByVal invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As DataTable
        Dim da As SqlDataReader
        Dim dt As New DataTable
        Dim cmd As New SqlCommand("select company,model,meslno,prevlmo,prevpanchayath,prevlmocircle from machine_sale_details where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        ' The reader must be finished before the next command on con1. DataTable.Load reads all of
        ' its rows into dt.
        da = cmd.ExecuteReader
        dt.Load(da)
        Return dt
    End Function
    ''' <summary>
    ''' Same columns as fetchmachinefromdetails, read from dcqueue. It expects dcqueue to carry
    ''' prevlmo, prevpanchayath and prevlmocircle, which the dcqueueentry inserts do not write.
    ''' </summary>
    Public Function fetchmachinefromdcdetails(ByVal invoiceno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As DataTable
        Dim da As SqlDataReader
        Dim dt As New DataTable
        Dim cmd As New SqlCommand("select company,model,meslno,prevlmo,prevpanchayath,prevlmocircle from dcqueue where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        da = cmd.ExecuteReader
        dt.Load(da)
        Return dt
    End Function
    ''' <summary>
    ''' Records a payment row in salesaccounts within the caller's transaction. purchase_no is
    ''' stored in the invoiceno column, and typ and custID are left to the table's defaults.
    ''' </summary>
    Public Function insertsalesaccount(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal sid As Integer, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paymode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,sid,branch,accno,checkstate,paymode)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@sid,@branch,@accno,@checkstate,@paymode)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        ' @purchase_no fills the invoiceno column, so updatesalesaccount later finds this row by
        ' that value.
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Same as insertsalesaccount plus custID. con1 comes before CustID in the argument list, so
    ''' positional callers must pass the connection first.
    ''' </summary>
    Public Function insertsalesaccountSAL(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal sid As Integer, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paymode As String, ByVal con1 As SqlConnection, ByVal CustID As String, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,sid,branch,accno,checkstate,paymode,custID)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@sid,@branch,@accno,@checkstate,@paymode,@custID)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 300).Value = CustID
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Same insert with typ fixed to 1 in the SQL text, which is the group autocompletename(1)
    ''' reads back.
    ''' </summary>
    Public Function insertsalesaccountRCT(ByVal purchase_no As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal sid As Integer, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal paymode As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into salesaccounts(invoiceno,paydate,distributer,actualamt,mode,camt,cno,chdate,paidamt,bank,sid,branch,accno,checkstate,paymode,typ)values(@purchase_no,@paydate,@distributer,@actualamt,@mode,@camt,@cno,@chdate,@paidamt,@bank,@sid,@branch,@accno,@checkstate,@paymode,1)", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@purchase_no", SqlDbType.VarChar, 300).Value = purchase_no
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@sid", SqlDbType.BigInt, 300).Value = sid
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 300).Value = paymode
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Rewrites the payment fields of every active salesaccounts row with this invoiceno. sid,
    ''' paymode and typ are not in the SET list and keep their inserted values.
    ''' </summary>
    Public Function updatesalesaccount(ByVal invoiceno As String, ByVal paydate As Date, ByVal distributer As String, ByVal actualamt As Double, ByVal mode As String, ByVal camt As Double, ByVal cno As String, ByVal chdate As Date, ByVal paidamt As Double, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal CustID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update salesaccounts set paydate=@paydate,distributer=@distributer,actualamt=@actualamt,mode=@mode,camt=@camt,cno=@cno,chdate=@chdate,paidamt=@paidamt,bank=@bank,branch=@branch,accno=@accno,checkstate=@checkstate , custid=@custID where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@paydate", SqlDbType.DateTime, 300).Value = paydate
        cmd.Parameters.Add("@distributer", SqlDbType.VarChar, 300).Value = distributer
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 300).Value = chdate
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 300).Value = cno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 300).Value = mode
        cmd.Parameters.Add("@actualamt", SqlDbType.Money, 300).Value = actualamt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 300).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 300).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 300).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 300).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 300).Value = accno
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 300).Value = CustID
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 2).Value = checkstate
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Adds an installment record for an invoice to balance_payment inside the caller's
    ''' transaction.
    ''' </summary>
    Public Function insertbalancepayment(ByVal name As String, ByVal executive As String, ByVal paymode As String, ByVal payday As String, ByVal invoiceno As String, ByVal installamt As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into balance_payment(name,executive,paymode,payday,invoiceno,installamt)values(@name,@executive,@paymode,@payday,@invoiceno,@installamt)", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.VarChar, 500).Value = payday
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@installamt", SqlDbType.Money, 500).Value = installamt
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Updates every active balance_payment row of the invoice. A return of 0 means none existed,
    ''' and no new row is inserted in that case.
    ''' </summary>
    Public Function modifybalancepayment(ByVal name As String, ByVal executive As String, ByVal paymode As String, ByVal payday As String, ByVal invoiceno As String, ByVal installamt As Double, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update  balance_payment set name=@name,executive=@executive,paymode=@paymode,payday=@payday ,installamt=@installamt where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 500).Value = executive
        cmd.Parameters.Add("@paymode", SqlDbType.VarChar, 500).Value = paymode
        cmd.Parameters.Add("@payday", SqlDbType.VarChar, 500).Value = payday
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@installamt", SqlDbType.Money, 500).Value = installamt
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Creates an AMC_DETAILS row for one machine inside the caller's transaction.
    ''' </summary>
    Public Function insertamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal customer As String, ByVal place As String, ByVal phone As String, ByVal amcamount As Double, ByVal fromdate As Date, ByVal amcstatus As String, ByVal withspare As String, ByVal todate As Date, ByVal servicestatus As String, ByVal address As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' todate is computed by the server as @fromdate+365, which adds 365 days to the datetime.
        ' A period that spans a leap day therefore ends one calendar day before the same date next
        ' year.
        Dim cmd As New SqlCommand("INSERT INTO AMC_DETAILS(company, model, meslno, customer, place, phone, amcamount, fromdate, todate, amcstatus, withspare,servicestatus,address)VALUES (@company, @model, @meslno, @customer, @place, @phone, @amcamount, @fromdate, @fromdate+365, @amcstatus, @withspare,@servicestatus,@address)", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@servicestatus", SqlDbType.VarChar, 300).Value = servicestatus
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@customer", SqlDbType.VarChar, 300).Value = customer
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 300).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@amcamount", SqlDbType.Money, 300).Value = amcamount
        cmd.Parameters.Add("@fromdate", SqlDbType.DateTime, 300).Value = fromdate
        cmd.Parameters.Add("@todate", SqlDbType.DateTime, 300).Value = todate
        cmd.Parameters.Add("@amcstatus", SqlDbType.VarChar, 300).Value = amcstatus
        cmd.Parameters.Add("@withspare", SqlDbType.VarChar, 300).Value = withspare
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Retires every active AMC row of a machine by setting status=1, so a following
    ''' insertamcdetails leaves only the new row active.
    ''' </summary>
    Public Function updateamcdetails(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update amc_details set status=1 where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Inserts a dcqueuemaster header inside the caller's transaction. Its columns mirror the sale
    ''' header, and the line items go through dcqueueentry or dcqueueentry2.
    ''' </summary>
    Public Function dcqueuemasterentry(ByVal invoiceno As String, ByVal saledate As Date, ByVal name As String, ByVal add As String, ByVal PLACE As String, ByVal phone As String, ByVal mobile As String, ByVal saletype As String, ByVal noofitem As Integer, ByVal taxamt As Double, ByVal cess As Double, ByVal total As Double, ByVal dis As Double, ByVal grtot As Double, ByVal pamt As Double, ByVal netamt As Double, ByVal bal As Double, ByVal executive As String, ByVal todate As Date, ByVal type As String, ByVal inno As Integer, ByVal mode As String, ByVal cno As String, ByVal camt As Double, ByVal bank As String, ByVal chdate As Date, ByVal oldbalance As Double, ByVal tin As String, ByVal cst As String, ByVal panchayath As String, ByVal lmo As String, ByVal lmoregion As String, ByVal exchange As String, ByVal fright As Double, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into dcqueuemaster (Invoiceno,SalesDate,Name,Address,plACE,Phone,mobile,SaleType,Noofitems,Taxamt,Cess,Total,Discount,Grtotal,Paidamt,Netamt,Bal,executive,todate,type,inno,mode,cno,camt,bank,chdate,oldbalance,tin,cst,panchayath,lmo,lmoregion,exchange,fright,branch,accno,checkstate)values(@Invoiceno,@SalesDate,@Name,@Address,@PLACE,@Phone,@mobile,@SaleType,@Noofitems,@Taxamt,@Cess,@Total,@Discount,@Grtotal,@Paidamt,@Netamt,@Bal,@executive,@todate,@type,@inno,@mode,@cno,@camt,@bank,@chdate,@oldbalance,@tin,@cst,@panchayath,@lmo,@lmoregion,@exchange,@fright,@branch,@accno,@checkstate)", con1, trans)
        cmd.Parameters.Add("@Invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 300).Value = executive
        ' The size given for DateTime, Money, Int and Bit parameters has no effect on fixed-size
        ' types; only VarChar sizes limit the text sent.
        cmd.Parameters.Add("@SalesDate", SqlDbType.DateTime, 8).Value = saledate
        cmd.Parameters.Add("@todate", SqlDbType.DateTime, 8).Value = todate
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 50).Value = name
        cmd.Parameters.Add("@exchange", SqlDbType.VarChar, 50).Value = exchange
        cmd.Parameters.Add("@Address", SqlDbType.VarChar, 250).Value = add
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 250).Value = mobile
        cmd.Parameters.Add("@PLACE", SqlDbType.VarChar, 250).Value = PLACE
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 250).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 250).Value = cst
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 250).Value = panchayath
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 250).Value = lmo
        cmd.Parameters.Add("@lmoregion", SqlDbType.VarChar, 250).Value = lmoregion
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = phone
        cmd.Parameters.Add("@SaleType", SqlDbType.VarChar, 50).Value = saletype
        cmd.Parameters.Add("@noofitems", SqlDbType.Int, 8).Value = noofitem
        cmd.Parameters.Add("@Taxamt", SqlDbType.Money, 8).Value = taxamt
        cmd.Parameters.Add("@Cess", SqlDbType.Money, 8).Value = cess
        cmd.Parameters.Add("@Total", SqlDbType.Money, 8).Value = total
        cmd.Parameters.Add("@Discount", SqlDbType.Money, 8).Value = dis
        cmd.Parameters.Add("@fright", SqlDbType.Money, 8).Value = fright
        cmd.Parameters.Add("@Grtotal", SqlDbType.Money, 8).Value = grtot
        cmd.Parameters.Add("@Paidamt", SqlDbType.Money, 8).Value = pamt
        cmd.Parameters.Add("@Netamt", SqlDbType.Money, 8).Value = netamt
        cmd.Parameters.Add("@inno", SqlDbType.BigInt, 100).Value = inno
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@Bal", SqlDbType.Money, 8).Value = bal
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 8).Value = oldbalance
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 5).Value = checkstate
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Updates the active dcqueuemaster header of an invoice. inno, tin, cst, panchayath, lmo and
    ''' lmoregion are not in the SET list and keep the values from dcqueuemasterentry.
    ''' </summary>
    Public Function updatedcqueuemasterentry(ByVal invoiceno As String, ByVal saledate As Date, ByVal name As String, ByVal add As String, ByVal PLACE As String, ByVal phone As String, ByVal mobile As String, ByVal saletype As String, ByVal noofitem As Integer, ByVal taxamt As Double, ByVal cess As Double, ByVal total As Double, ByVal dis As Double, ByVal grtot As Double, ByVal pamt As Double, ByVal netamt As Double, ByVal bal As Double, ByVal executive As String, ByVal todate As Date, ByVal type As String, ByVal inno As Integer, ByVal mode As String, ByVal cno As String, ByVal camt As Double, ByVal bank As String, ByVal chdate As Date, ByVal oldbalance As Double, ByVal exchange As String, ByVal fright As Double, ByVal branch As String, ByVal accno As String, ByVal checkstate As Integer, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update dcqueuemaster set SalesDate=@SalesDate,Name=@Name,Address=@Address,plACE=@plACE,Phone=@Phone,mobile=@mobile,SaleType=@SaleType,Noofitems=@Noofitems,Taxamt=@Taxamt,Cess=@Cess,Total=@Total,Discount=@Discount,Grtotal=@Grtotal,Paidamt=@Paidamt,Netamt=@Netamt,Bal=@Bal,executive=@executive,todate=@todate,type=@type,mode=@mode,cno=@cno,camt=@camt,bank=@bank,chdate=@chdate,oldbalance=@oldbalance,exchange=@exchange,fright=@fright,branch=@branch,accno=@accno,checkstate=@checkstate where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@Invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@executive", SqlDbType.VarChar, 300).Value = executive
        cmd.Parameters.Add("@exchange", SqlDbType.VarChar, 300).Value = exchange
        cmd.Parameters.Add("@SalesDate", SqlDbType.DateTime, 8).Value = saledate
        cmd.Parameters.Add("@todate", SqlDbType.DateTime, 8).Value = todate
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 50).Value = name
        cmd.Parameters.Add("@Address", SqlDbType.VarChar, 250).Value = add
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 250).Value = mobile
        cmd.Parameters.Add("@PLACE", SqlDbType.VarChar, 250).Value = PLACE
        cmd.Parameters.Add("@Phone", SqlDbType.VarChar, 500).Value = phone
        cmd.Parameters.Add("@SaleType", SqlDbType.VarChar, 50).Value = saletype
        cmd.Parameters.Add("@noofitems", SqlDbType.Int, 8).Value = noofitem
        cmd.Parameters.Add("@Taxamt", SqlDbType.Money, 8).Value = taxamt
        cmd.Parameters.Add("@Cess", SqlDbType.Money, 8).Value = cess
        cmd.Parameters.Add("@Total", SqlDbType.Money, 8).Value = total
        cmd.Parameters.Add("@Discount", SqlDbType.Money, 8).Value = dis
        cmd.Parameters.Add("@fright", SqlDbType.Money, 8).Value = fright
        cmd.Parameters.Add("@Grtotal", SqlDbType.Money, 8).Value = grtot
        cmd.Parameters.Add("@Paidamt", SqlDbType.Money, 8).Value = pamt
        cmd.Parameters.Add("@Netamt", SqlDbType.Money, 8).Value = netamt
        cmd.Parameters.Add("@inno", SqlDbType.BigInt, 100).Value = inno
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@cno", SqlDbType.VarChar, 500).Value = cno
        cmd.Parameters.Add("@camt", SqlDbType.Money, 100).Value = camt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 100).Value = chdate
        cmd.Parameters.Add("@Bal", SqlDbType.Money, 8).Value = bal
        cmd.Parameters.Add("@oldbalance", SqlDbType.Money, 8).Value = oldbalance
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Adds a dcqueue line with stamping fields. Any exception is swallowed by the empty Catch and
    ''' the function returns 0.
    ''' </summary>
    Public Function dcqueueentry(ByVal invoiceno As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As Double, ByVal garanty As Double, ByVal saledate As Date, ByVal price As Double, ByVal tax As Double, ByVal taxamt As Double, ByVal itemslno As Integer, ByVal tot As Double, ByVal stampeddate As Date, ByVal syear As Integer, ByVal certno As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            Dim cmd As New SqlCommand("insert into dcqueue (Invoiceno,Company,Model,Meslno,Capacity,Garanty,SalesDate,Price,TaxPer,Taxamt,ItemSlno,Total,StampedDate,syear,certno,minvalue,maxvalue,sensitivity)values(@Invoiceno,@Company,@Model,@Meslno,@Capacity,@Garanty,@SalesDate,@Price,@TaxPer,@Taxamt,@ItemSlno,@Total,@StampedDate,@syear,@certno,@minvalue,@maxvalue,@sensitivity)", con1, trans)
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
            cmd.Parameters.Add("@certno", SqlDbType.VarChar, 500).Value = certno
            cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
            cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
            cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
            cmd.Parameters.Add("@Capacity", SqlDbType.Float, 8).Value = capacity
            cmd.Parameters.Add("@Garanty", SqlDbType.Float, 8).Value = garanty
            cmd.Parameters.Add("@SalesDate", SqlDbType.DateTime, 8).Value = saledate
            cmd.Parameters.Add("@Price", SqlDbType.Money, 8).Value = price
            cmd.Parameters.Add("@TaxPer", SqlDbType.Float, 8).Value = tax
            cmd.Parameters.Add("@syear", SqlDbType.Int, 8).Value = syear
            cmd.Parameters.Add("@Taxamt", SqlDbType.Float, 8).Value = taxamt
            cmd.Parameters.Add("@ItemSlno", SqlDbType.Int, 8).Value = itemslno
            cmd.Parameters.Add("@Total", SqlDbType.Money, 8).Value = tot
            ' A StampedDate below the SQL Server datetime range makes the execution fail, which
            ' the Catch turns into a 0 result; dcqueueentry2 is the variant without this column.
            cmd.Parameters.Add("@StampedDate", SqlDbType.DateTime, 50).Value = stampeddate
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 500).Value = maxvalue
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 500).Value = sens
            i = cmd.ExecuteNonQuery
            Return i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Variant of dcqueueentry for lines without StampedDate, syear or certno. It returns 0 on any
    ''' exception, like the stamped version.
    ''' </summary>
    Public Function dcqueueentry2(ByVal invoiceno As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal capacity As Double, ByVal garanty As Double, ByVal saledate As Date, ByVal price As Double, ByVal tax As Double, ByVal taxamt As Double, ByVal itemslno As Integer, ByVal tot As Double, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Try
            Dim cmd As New SqlCommand("insert into dcqueue (Invoiceno,Company,Model,Meslno,Capacity,Garanty,SalesDate,Price,TaxPer,Taxamt,ItemSlno,Total,minvalue,maxvalue,sensitivity)values(@Invoiceno,@Company,@Model,@Meslno,@Capacity,@Garanty,@SalesDate,@Price,@TaxPer,@Taxamt,@ItemSlno,@Total,@minvalue,@maxvalue,@sensitivity)", con1, trans)
            cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
            cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
            cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
            cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
            cmd.Parameters.Add("@Capacity", SqlDbType.Float, 8).Value = capacity
            cmd.Parameters.Add("@Garanty", SqlDbType.Float, 8).Value = garanty
            cmd.Parameters.Add("@SalesDate", SqlDbType.DateTime, 8).Value = saledate
            cmd.Parameters.Add("@Price", SqlDbType.Money, 8).Value = price
            cmd.Parameters.Add("@TaxPer", SqlDbType.Float, 8).Value = tax
            cmd.Parameters.Add("@Taxamt", SqlDbType.Float, 8).Value = taxamt
            cmd.Parameters.Add("@ItemSlno", SqlDbType.Int, 8).Value = itemslno
            cmd.Parameters.Add("@Total", SqlDbType.Money, 8).Value = tot
            cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
            cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 500).Value = maxvalue
            cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 500).Value = sens
            i = cmd.ExecuteNonQuery
            Return i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Adds one dcaccounts row for a machine inside the caller's transaction.
    ''' </summary>
    Public Function insertdcaccounts(ByVal invoiceno As String, ByVal name As String, ByVal amt As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("insert into dcaccounts(invoiceno,name,amt,company,model,meslno) values(@invoiceno,@name,@amt,@company,@model,@meslno)", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        ' amt arrives as a String but the parameter is Money, so SqlClient converts the text when
        ' the command runs; text that is not a number makes ExecuteNonQuery throw.
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Rewrites every active dcaccounts row of the invoice with one machine and amount. An invoice
    ''' with several such rows ends up with all of them holding the same values.
    ''' </summary>
    Public Function updatedcaccounts(ByVal invoiceno As String, ByVal name As String, ByVal amt As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update  dcaccounts set name=@name,amt=@amt,company=@company,model=@model,meslno=@meslno where invoiceno=@invoiceno and status=0", con1, trans)
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Marks the active machine_stock row of a machine as sold. The non-stamped pick lists filter
    ''' on soldstatus=0, so the machine disappears from them once the transaction commits.
    ''' </summary>
    Public Function removefromstock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update machine_stock set soldstatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Reverses removefromstock by setting soldstatus back to 0, which returns the machine to the
    ''' unsold lists.
    ''' </summary>
    Public Function addintostock(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update machine_stock set soldstatus=0 where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Puts a stamped machine back on the unsold lists and records the given lmo, office and circle
    ''' in the new_* columns. office fills new_panchayath and circle fills new_lmoregion.
    ''' </summary>
    Public Function addintostamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal lmo As String, ByVal office As String, ByVal circle As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update stamping_details set soldstatus=0,new_lmo=@lmo,new_panchayath=@panchayath,new_lmoregion=@lmoregion  where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = lmo
        cmd.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = office
        cmd.Parameters.Add("@lmoregion ", SqlDbType.VarChar, 500).Value = circle
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Only resets soldstatus, leaving the new_* lmo columns as they were.
    ''' </summary>
    Public Function addintostampingold(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update stamping_details set soldstatus=0 where company=@company and model=@model and meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Empties form8bilmaster completely, with no filter, before the insertform8bilmaster methods
    ''' add the lines to print. It runs outside any transaction and returns ExecuteNonQuery's
    ''' result, which a TRUNCATE does not report as a row count.
    ''' </summary>
    Public Function truncatebilmaster()
        Dim cmd As New SqlCommand("truncate table form8bilmaster", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Adds one printed line to form8bilmaster with the GST columns, on con.sqlcon outside any
    ''' transaction. The manufacturer column is built from the make, the model, an optional class
    ''' label and the HSN code found by fetchhsn.
    ''' </summary>
    Public Function insertform8bilmastergst(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal cusname As String, ByVal custin As String, ByVal custcst As String, ByVal cusaddress As String, ByVal sdate As Date, ByVal invoiceno As String, ByVal slno As Integer, ByVal manufacturer As String, ByVal meslno As String, ByVal model As String, ByVal capacity As String, ByVal guaranty As String, ByVal price As Double, ByVal taxper As Double, ByVal tax As Double, ByVal netvalue As Double, ByVal taxamount As Double, ByVal cess As Double, ByVal total As Double, ByVal discount As Double, ByVal granttotal As Double, ByVal paidamount As Double, ByVal netamount As Double, ByVal balamount As Double, ByVal nextquarter As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal mfl As String, ByVal fright As Double, ByVal SaleType As String, ByVal Clas As String, ByVal forwarding As Double, ByVal stamping As Double, ByVal rounded As Double, ByVal com_gst As String, ByVal cu_gst As String, ByVal cgstper As Double, ByVal cgstamt As Double, ByVal sgstper As Double, ByVal sgstamt As Double, ByVal IGSTper As Double, ByVal IGSTamt As Double, ByVal type As String, ByVal advsett As String, ByVal COM_STATE As String, ByVal COM_STATECODE As String) As Integer
        Dim classLabel As String
        Dim cmd As New SqlCommand("INSERT INTO form8bilmaster(company,regaddress,regphone,regmobile,regemail,address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,cusname, custin, custcst,cusaddress, sdate, invoiceno, slno, manufacturer, model, meslno, capacity, guaranty, price, taxper, tax, netvalue,  taxamount,cess, total, discount, granttotal, paidamount, netamount, balamount,nextquarter,minvalue,maxvalue,sensitivity,mfl,fright,SaleType,class,forwarding,rounded,stamping,cgstper,cgstamt,sgstper,sgstamt,IGSTper,IGSTamt,cu_gst,com_gst,type,STATE,STATE_CODE)VALUES(@company,@regaddress,@regphone,@regmobile,@regemail,@address,@phone,@mobile,@email,@tin,@cst,@dealershipno,@repairno,@issuedate,@t1,@t2,@t3,@t4,@t5,@cusname, @custin, @custcst,@cusaddress, @sdate, @invoiceno, @slno, @manufacturer, @model, @meslno, @capacity, @guaranty, @price, @taxper, @tax, @netvalue, @taxamount,@cess, @total, @discount, @granttotal, @paidamount, @netamount, @balamount,@nextquarter,@minvalue,@maxvalue,@sensitivity,@mfl,@fright,@SaleType,@class,@forwarding,@rounded,@stamping,@cgstper,@cgstamt,@sgstper,@sgstamt,@IGSTper,@IGSTamt,@cu_gst,@com_gst,@type,@STATE,@STATE_CODE)", con.sqlcon)
        cmd.Parameters.Add("@cusname", SqlDbType.VarChar, 300).Value = cusname
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = regaddress
        cmd.Parameters.Add("@mfl", SqlDbType.VarChar, 300).Value = mfl
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = regphone
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = regmobile
        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = regemail
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 300).Value = mobile
        ' The email column receives advsett, not the email argument; callers that want an address
        ' in that column have to pass it as advsett.
        cmd.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = advsett
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 300).Value = dealershipno
        cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 300).Value = repairno
        cmd.Parameters.Add("@t1", SqlDbType.VarChar, 1500).Value = t1
        cmd.Parameters.Add("@t2", SqlDbType.VarChar, 1500).Value = t2
        cmd.Parameters.Add("@t3", SqlDbType.VarChar, 1500).Value = t3
        cmd.Parameters.Add("@t4", SqlDbType.VarChar, 1500).Value = t4
        cmd.Parameters.Add("@t5", SqlDbType.VarChar, 1500).Value = t5
        cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 300).Value = issuedate
        cmd.Parameters.Add("@custin", SqlDbType.VarChar, 300).Value = custin
        cmd.Parameters.Add("@custcst", SqlDbType.VarChar, 300).Value = custcst
        cmd.Parameters.Add("@cusaddress", SqlDbType.VarChar, 300).Value = cusaddress
        cmd.Parameters.Add("@sdate", SqlDbType.DateTime, 300).Value = sdate
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@slno", SqlDbType.Int, 300).Value = slno
        Dim hsn As String
        ' Reads the chkclass checkbox on the default machinesalesentry form instance, so the class
        ' label depends on that form's state at call time, not on any argument.
        If My.Forms.machinesalesentry.chkclass.Checked = True Then
            classLabel = "CLASS:" & Clas
        Else
            classLabel = ""
        End If
        ' fetchhsn runs on con.dupcon, which it does not open, so that connection must already be
        ' open when this line runs.
        hsn = fetchhsn(manufacturer, model, meslno)
        ' When fetchhsn finds no row it returns Nothing, and in VB Nothing <> "" is False, so that
        ' case also takes the Else branch.
        If hsn <> "" Then
            ' For example make "X", model "M1", class "III" with the box ticked and HSN "8423"
            ' give "X,M1,CLASS:III, HSN-8423". With the box unticked and no HSN the text is
            ' "X,M1," with a trailing comma.
            cmd.Parameters.Add("@manufacturer", SqlDbType.VarChar, 500).Value = manufacturer & "," & model & "," & classLabel & ", HSN-" & hsn
        Else
            cmd.Parameters.Add("@manufacturer", SqlDbType.VarChar, 500).Value = manufacturer & "," & model & "," & classLabel
        End If

        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
        cmd.Parameters.Add("@guaranty", SqlDbType.VarChar, 300).Value = guaranty
        cmd.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
        cmd.Parameters.Add("@tax", SqlDbType.Money, 300).Value = tax
        cmd.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
        cmd.Parameters.Add("@taxamount", SqlDbType.Money, 300).Value = taxamount
        cmd.Parameters.Add("@cess", SqlDbType.Float, 300).Value = cess
        cmd.Parameters.Add("@fright", SqlDbType.Float, 300).Value = fright
        cmd.Parameters.Add("@total", SqlDbType.Money, 300).Value = total
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 300).Value = granttotal
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = paidamount
        cmd.Parameters.Add("@netamount", SqlDbType.Money, 300).Value = netamount
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = balamount
        cmd.Parameters.Add("@nextquarter", SqlDbType.VarChar, 100).Value = nextquarter
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
        cmd.Parameters.Add("@SaleType", SqlDbType.VarChar, 100).Value = SaleType
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 100).Value = Clas
        cmd.Parameters.Add("@forwarding", SqlDbType.Money, 300).Value = forwarding
        cmd.Parameters.Add("@rounded", SqlDbType.Money, 300).Value = rounded
        cmd.Parameters.Add("@stamping", SqlDbType.Money, 300).Value = stamping
        cmd.Parameters.Add("@cgstper", SqlDbType.Money, 300).Value = cgstper
        cmd.Parameters.Add("@cgstamt", SqlDbType.Money, 300).Value = cgstamt
        cmd.Parameters.Add("@sgstper", SqlDbType.Money, 300).Value = sgstper
        cmd.Parameters.Add("@sgstamt", SqlDbType.Money, 300).Value = sgstamt
        cmd.Parameters.Add("@IGSTper", SqlDbType.Money, 300).Value = IGSTper
        cmd.Parameters.Add("@IGSTamt", SqlDbType.Money, 300).Value = IGSTamt
        cmd.Parameters.Add("@cu_gst", SqlDbType.VarChar, 300).Value = cu_gst
        cmd.Parameters.Add("@com_gst", SqlDbType.VarChar, 300).Value = com_gst
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 50).Value = type
        cmd.Parameters.Add("@STATE", SqlDbType.VarChar, 300).Value = COM_STATE
        cmd.Parameters.Add("@STATE_CODE", SqlDbType.VarChar, 50).Value = COM_STATECODE
        ' The command was built on con.sqlcon before this open, which is allowed; the connection
        ' only needs to be open when ExecuteNonQuery runs.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' HSN code of a company/model from active MECHINE_DETAILS rows: the last row read wins, a NULL
    ''' code comes back as "", and no row gives Nothing.
    ''' </summary>
    Public Function fetchhsn(ByVal company As String, ByVal model As String, ByVal MECODE As String) As String
        Dim hsn As String
        ' ISNULL turns a NULL hsn into '' on the server, so the String assignment below never sees
        ' a DBNull.
        Dim cmd As New SqlCommand("select  ISNULL(hsn, '') from MECHINE_DETAILS where status=0 and COMPANY=@company and model=@item", con.dupcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = company
        cmd.Parameters.Add("@item", SqlDbType.VarChar, 100).Value = model
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 100).Value = MECODE
        ' Runs on con.dupcon without opening it, so an already-open dupcon is a precondition of
        ' this method and of insertform8bilmastergst.
        Dim rdr As SqlDataReader = cmd.ExecuteReader
        If rdr.HasRows Then
            While rdr.Read
                hsn = rdr.Item(0)
            End While
        End If
        rdr.Close()
        Return hsn
    End Function
    ''' <summary>
    ''' Pre-GST printed line that includes stampdate. Its argument order ends with forwarding,
    ''' stamping, rounded, whereas insertform8bilmasterwithoutdate ends with forwarding, rounded,
    ''' Stamping, so positional callers must not swap the two.
    ''' </summary>
    Public Function insertform8bilmaster(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal cusname As String, ByVal custin As String, ByVal custcst As String, ByVal cusaddress As String, ByVal sdate As Date, ByVal invoiceno As String, ByVal slno As Integer, ByVal manufacturer As String, ByVal meslno As String, ByVal model As String, ByVal capacity As String, ByVal guaranty As String, ByVal price As Double, ByVal taxper As Double, ByVal tax As Double, ByVal netvalue As Double, ByVal stampdate As Date, ByVal taxamount As Double, ByVal cess As Double, ByVal total As Double, ByVal discount As Double, ByVal granttotal As Double, ByVal paidamount As Double, ByVal netamount As Double, ByVal balamount As Double, ByVal nextquarter As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal mfl As String, ByVal fright As Double, ByVal SaleType As String, ByVal Clas As String, ByVal forwarding As Double, ByVal stamping As Double, ByVal rounded As Double) As Integer
        Dim cmd As New SqlCommand("INSERT INTO form8bilmaster(company,regaddress,regphone,regmobile,regemail,address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,cusname, custin, custcst,cusaddress, sdate, invoiceno, slno, manufacturer, model, meslno, capacity, guaranty, price, taxper, tax, netvalue, stampdate, taxamount,cess, total, discount, granttotal, paidamount, netamount, balamount,nextquarter,minvalue,maxvalue,sensitivity,mfl,fright,SaleType,class,forwarding,rounded,stamping)VALUES(@company,@regaddress,@regphone,@regmobile,@regemail,@address,@phone,@mobile,@email,@tin,@cst,@dealershipno,@repairno,@issuedate,@t1,@t2,@t3,@t4,@t5,@cusname, @custin, @custcst,@cusaddress, @sdate, @invoiceno, @slno, @manufacturer, @model, @meslno, @capacity, @guaranty, @price, @taxper, @tax, @netvalue, @stampdate, @taxamount,@cess, @total, @discount, @granttotal, @paidamount, @netamount, @balamount,@nextquarter,@minvalue,@maxvalue,@sensitivity,@mfl,@fright,@SaleType,@class,@forwarding,@rounded,@stamping)", con.sqlcon)
        cmd.Parameters.Add("@cusname", SqlDbType.VarChar, 300).Value = cusname
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = regaddress
        cmd.Parameters.Add("@mfl", SqlDbType.VarChar, 300).Value = mfl
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = regphone
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = regmobile
        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = regemail
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 300).Value = mobile
        cmd.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = email
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 300).Value = dealershipno
        cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 300).Value = repairno
        cmd.Parameters.Add("@t1", SqlDbType.VarChar, 1500).Value = t1
        cmd.Parameters.Add("@t2", SqlDbType.VarChar, 1500).Value = t2
        cmd.Parameters.Add("@t3", SqlDbType.VarChar, 1500).Value = t3
        cmd.Parameters.Add("@t4", SqlDbType.VarChar, 1500).Value = t4
        cmd.Parameters.Add("@t5", SqlDbType.VarChar, 1500).Value = t5
        cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 300).Value = issuedate
        cmd.Parameters.Add("@custin", SqlDbType.VarChar, 300).Value = custin
        cmd.Parameters.Add("@custcst", SqlDbType.VarChar, 300).Value = custcst
        cmd.Parameters.Add("@cusaddress", SqlDbType.VarChar, 300).Value = cusaddress
        cmd.Parameters.Add("@sdate", SqlDbType.DateTime, 300).Value = sdate
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@slno", SqlDbType.Int, 300).Value = slno
        cmd.Parameters.Add("@manufacturer", SqlDbType.VarChar, 300).Value = manufacturer
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
        cmd.Parameters.Add("@guaranty", SqlDbType.VarChar, 300).Value = guaranty
        cmd.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
        cmd.Parameters.Add("@tax", SqlDbType.Money, 300).Value = tax
        cmd.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
        ' A stampdate outside the SQL Server datetime range makes ExecuteNonQuery throw;
        ' insertform8bilmasterwithoutdate leaves the column out for lines without a stamp date.
        cmd.Parameters.Add("@stampdate", SqlDbType.DateTime, 300).Value = stampdate
        cmd.Parameters.Add("@taxamount", SqlDbType.Money, 300).Value = taxamount
        cmd.Parameters.Add("@cess", SqlDbType.Float, 300).Value = cess
        cmd.Parameters.Add("@fright", SqlDbType.Float, 300).Value = fright
        cmd.Parameters.Add("@total", SqlDbType.Money, 300).Value = total
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 300).Value = granttotal
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = paidamount
        cmd.Parameters.Add("@netamount", SqlDbType.Money, 300).Value = netamount
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = balamount
        cmd.Parameters.Add("@nextquarter", SqlDbType.VarChar, 100).Value = nextquarter
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 500).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
        cmd.Parameters.Add("@SaleType", SqlDbType.VarChar, 100).Value = SaleType
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 100).Value = Clas
        cmd.Parameters.Add("@forwarding", SqlDbType.Money, 300).Value = forwarding
        cmd.Parameters.Add("@rounded", SqlDbType.Money, 300).Value = rounded
        cmd.Parameters.Add("@stamping", SqlDbType.Money, 300).Value = stamping
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Printed line without stampdate. The class is trimmed before it is stored, and the last two
    ''' arguments are rounded, then Stamping.
    ''' </summary>
    Public Function insertform8bilmasterwithoutdate(ByVal company As String, ByVal regaddress As String, ByVal regphone As String, ByVal regmobile As String, ByVal regemail As String, ByVal address As String, ByVal phone As String, ByVal mobile As String, ByVal email As String, ByVal tin As String, ByVal cst As String, ByVal dealershipno As String, ByVal repairno As String, ByVal issuedate As Date, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal cusname As String, ByVal custin As String, ByVal custcst As String, ByVal cusaddress As String, ByVal sdate As Date, ByVal invoiceno As String, ByVal slno As Integer, ByVal manufacturer As String, ByVal meslno As String, ByVal model As String, ByVal capacity As String, ByVal guaranty As String, ByVal price As Double, ByVal taxper As Double, ByVal tax As Double, ByVal netvalue As Double, ByVal taxamount As Double, ByVal cess As Double, ByVal total As Double, ByVal discount As Double, ByVal granttotal As Double, ByVal paidamount As Double, ByVal netamount As Double, ByVal balamount As Double, ByVal nextquarter As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal sens As String, ByVal mfl As String, ByVal fright As Double, ByVal SaleType As String, ByVal Clas As String, ByVal forwarding As Double, ByVal rounded As Double, ByVal Stamping As Double) As Integer
        Dim cmd As New SqlCommand("INSERT INTO form8bilmaster(company,regaddress,regphone,regmobile,regemail,address,phone,mobile,email,tin,cst,dealershipno,repairno,issuedate,t1,t2,t3,t4,t5,cusname, custin, custcst,cusaddress, sdate, invoiceno, slno, manufacturer, model, meslno, capacity, guaranty, price, taxper, tax, netvalue, taxamount,cess, total, discount, granttotal, paidamount, netamount, balamount,nextquarter,minvalue,maxvalue,sensitivity,mfl,fright,SaleType,class,forwarding,stamping,rounded)VALUES(@company,@regaddress,@regphone,@regmobile,@regemail,@address,@phone,@mobile,@email,@tin,@cst,@dealershipno,@repairno,@issuedate,@t1,@t2,@t3,@t4,@t5,@cusname, @custin, @custcst,@cusaddress, @sdate, @invoiceno, @slno, @manufacturer, @model, @meslno, @capacity, @guaranty, @price, @taxper, @tax, @netvalue, @taxamount,@cess, @total, @discount, @granttotal, @paidamount, @netamount, @balamount,@nextquarter,@minvalue,@maxvalue,@sensitivity,@mfl,@fright,@SaleType,@class,@forwarding,@stamping,@rounded)", con.sqlcon)
        cmd.Parameters.Add("@mfl", SqlDbType.VarChar, 300).Value = mfl
        cmd.Parameters.Add("@cusname", SqlDbType.VarChar, 300).Value = cusname
        cmd.Parameters.Add("@fright", SqlDbType.Float, 300).Value = fright
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
        cmd.Parameters.Add("@regaddress", SqlDbType.VarChar, 300).Value = regaddress
        cmd.Parameters.Add("@regphone", SqlDbType.VarChar, 300).Value = regphone
        cmd.Parameters.Add("@regmobile", SqlDbType.VarChar, 300).Value = regmobile
        cmd.Parameters.Add("@regemail", SqlDbType.VarChar, 300).Value = regemail
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 300).Value = address
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 300).Value = phone
        cmd.Parameters.Add("@mobile", SqlDbType.VarChar, 300).Value = mobile
        cmd.Parameters.Add("@email", SqlDbType.VarChar, 300).Value = email
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 300).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 300).Value = cst
        cmd.Parameters.Add("@dealershipno", SqlDbType.VarChar, 300).Value = dealershipno
        cmd.Parameters.Add("@repairno", SqlDbType.VarChar, 300).Value = repairno
        cmd.Parameters.Add("@t1", SqlDbType.VarChar, 1500).Value = t1
        cmd.Parameters.Add("@t2", SqlDbType.VarChar, 1500).Value = t2
        cmd.Parameters.Add("@t3", SqlDbType.VarChar, 1500).Value = t3
        cmd.Parameters.Add("@t4", SqlDbType.VarChar, 1500).Value = t4
        cmd.Parameters.Add("@t5", SqlDbType.VarChar, 1500).Value = t5
        cmd.Parameters.Add("@issuedate", SqlDbType.DateTime, 300).Value = issuedate
        cmd.Parameters.Add("@custin", SqlDbType.VarChar, 300).Value = custin
        cmd.Parameters.Add("@custcst", SqlDbType.VarChar, 300).Value = custcst
        cmd.Parameters.Add("@cusaddress", SqlDbType.VarChar, 300).Value = cusaddress
        cmd.Parameters.Add("@sdate", SqlDbType.DateTime, 300).Value = sdate
        cmd.Parameters.Add("@invoiceno", SqlDbType.VarChar, 300).Value = invoiceno
        cmd.Parameters.Add("@slno", SqlDbType.Int, 300).Value = slno
        cmd.Parameters.Add("@manufacturer", SqlDbType.VarChar, 300).Value = manufacturer
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 300).Value = capacity
        cmd.Parameters.Add("@guaranty", SqlDbType.VarChar, 300).Value = guaranty
        cmd.Parameters.Add("@price", SqlDbType.Money, 300).Value = price
        cmd.Parameters.Add("@taxper", SqlDbType.Float, 300).Value = taxper
        cmd.Parameters.Add("@tax", SqlDbType.Money, 300).Value = tax
        cmd.Parameters.Add("@netvalue", SqlDbType.Money, 300).Value = netvalue
        cmd.Parameters.Add("@taxamount", SqlDbType.Money, 300).Value = taxamount
        cmd.Parameters.Add("@cess", SqlDbType.Float, 300).Value = cess
        cmd.Parameters.Add("@total", SqlDbType.Money, 300).Value = total
        cmd.Parameters.Add("@discount", SqlDbType.Money, 300).Value = discount
        cmd.Parameters.Add("@granttotal", SqlDbType.Money, 300).Value = granttotal
        cmd.Parameters.Add("@paidamount", SqlDbType.Money, 300).Value = paidamount
        cmd.Parameters.Add("@netamount", SqlDbType.Money, 300).Value = netamount
        cmd.Parameters.Add("@balamount", SqlDbType.Money, 300).Value = balamount
        cmd.Parameters.Add("@nextquarter", SqlDbType.VarChar, 100).Value = nextquarter
        cmd.Parameters.Add("@minvalue", SqlDbType.VarChar, 300).Value = minvalue
        cmd.Parameters.Add("@maxvalue", SqlDbType.VarChar, 300).Value = maxvalue
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 300).Value = sens
        cmd.Parameters.Add("@SaleType", SqlDbType.VarChar, 100).Value = SaleType
        ' Trim removes surrounding spaces, so " III " is stored as "III"; the other insert
        ' variants store Clas untouched.
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 300).Value = Trim(Clas)
        cmd.Parameters.Add("@forwarding", SqlDbType.Money, 300).Value = forwarding
        cmd.Parameters.Add("@Stamping", SqlDbType.Money, 300).Value = Stamping
        cmd.Parameters.Add("@rounded", SqlDbType.Money, 300).Value = rounded
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Returns "quarter:year" from the machine's active stamping_details row, where the year is
    ''' taken from todate. A stampquarter of Q with a todate in year Y gives "Q:Y". No row, a NULL
    ''' quarter or any exception gives "0".
    ''' </summary>
    Public Function getduedate(ByVal company As String, ByVal model As String, ByVal meslno As String) As String
        Try
            Dim cmd As New SqlCommand("select stampquarter,todate from stamping_details where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
            cmd.Parameters.Add("@company", SqlDbType.VarChar, 300).Value = company
            cmd.Parameters.Add("@model", SqlDbType.VarChar, 300).Value = model
            cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 300).Value = meslno
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.HasRows Then
                While reader.Read
                    ' Assigning to the function name sets the return value without leaving. With
                    ' several rows the last row read decides.
                    If reader.Item(0) Is DBNull.Value Then
                        getduedate = "0"
                    Else
                        ' Convert.ToDateTime of a NULL todate throws, which lands in the Catch and
                        ' turns the result into "0".
                        getduedate = reader.Item(0) & ":" & Convert.ToDateTime(reader.Item(1)).Year
                    End If
                End While
            Else
                getduedate = "0"
            End If
            reader.Close()
            con.sqlcon.Close()
        Catch ex As Exception
            ' The exception path does not reach the Close calls above, so the connection can stay
            ' open after it.
            getduedate = "0"
        End Try
    End Function
    ''' <summary>
    ''' Marks a machine's active stamping row as sold to the given customer: soldstatus=1, custtype
    ''' 'Sale', and name, place and phone overwritten. lmo, lmoOffice and Circle do not appear in
    ''' the statement.
    ''' </summary>
    Public Function removefromstamping(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal name As String, ByVal place As String, ByVal phone As String, ByVal lmo As String, ByVal lmoOffice As String, ByVal Circle As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update stamping_details set SOLDstatus=1,custtype='Sale',name=@name,place=@place,phone=@phone  where company=@company and model=@model and meslno=@meslno  and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno ", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name ", SqlDbType.VarChar, 200).Value = name
        cmd.Parameters.Add("@place ", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone ", SqlDbType.VarChar, 200).Value = phone
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Adds a customer_records row tying a customer to one machine inside the caller's transaction.
    ''' Bmobile fills billmobile, and the S* arguments fill the ship columns.
    ''' </summary>
    Public Function insertcustomerrecords(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile)", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        cmd.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        cmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        cmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        cmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        cmd.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        cmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        cmd.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Retires the customer rows that match name, address, place and machine by setting status=1.
    ''' Every field must match exactly for a row to change.
    ''' </summary>
    Public Function RemoveCustomerRecords(ByVal name As String, ByVal address As String, ByVal place As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update customer_records set status=1 where name=@name and address=@address and place=@place and company=@company and model=@model and meslno=@meslno and status=0 ", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Same as insertcustomerrecords plus Machine_ID. EngName is accepted but no column receives
    ''' it.
    ''' </summary>
    Public Function insertcustomerrecordsService(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal EngName As String, ByVal MachineID As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile,Machine_ID)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile,@MachineID)", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        cmd.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        cmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        cmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        cmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        cmd.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        cmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        cmd.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        cmd.Parameters.Add("@MachineID", SqlDbType.VarChar, 500).Value = MachineID
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Sale version of the customer insert that also stores CustID, Machine_ID and the GST number
    ''' in cu_gst; fetchaddressdetails later reads cu_gst and CustID back.
    ''' </summary>
    Public Function insertcustomerrecordsSales(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal custtype As String, ByVal Saddress As String, ByVal Smobile As String, ByVal Semail As String, ByVal Splace As String, ByVal Sphone As String, ByVal Bmobile As String, ByVal CustID As String, ByVal MachineID As String, ByVal gstno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,Shipaddress, Shphone, shmobile, shemail,shplace, billmobile,CustID,machine_ID,cu_gst)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,@customertype,@Shipaddress, @Shphone, @shmobile, @shemail,@shplace, @billmobile,@CustID,@machineID,@gstno)", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        cmd.Parameters.Add("@customertype", SqlDbType.VarChar, 500).Value = custtype
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        cmd.Parameters.Add("@Shipaddress", SqlDbType.VarChar, 1500).Value = Saddress
        cmd.Parameters.Add("@Shphone", SqlDbType.VarChar, 500).Value = Sphone
        cmd.Parameters.Add("@shmobile", SqlDbType.VarChar, 500).Value = Smobile
        cmd.Parameters.Add("@shemail", SqlDbType.VarChar, 500).Value = Semail
        cmd.Parameters.Add("@billmobile", SqlDbType.VarChar, 500).Value = Bmobile
        cmd.Parameters.Add("@shplace", SqlDbType.VarChar, 500).Value = Splace
        cmd.Parameters.Add("@CustID", SqlDbType.VarChar, 500).Value = CustID
        cmd.Parameters.Add("@machineID", SqlDbType.VarChar, 500).Value = MachineID
        cmd.Parameters.Add("@gstno", SqlDbType.VarChar, 200).Value = gstno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Retires every active customer row of a machine regardless of customer, returning how many
    ''' changed.
    ''' </summary>
    Public Function updatecustomerrecords(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update  customer_records set status=1 where  company=@company and  model=@model and  meslno=@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Two steps on the same machine. Active rows whose customertype is not 'Old customer' are
    ''' retired, then active 'Old customer' rows only lose their amc_duedate. Only the first step's
    ''' count is returned.
    ''' </summary>
    Public Function updatecustomerrecordsNew(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        ' <> never matches NULL in SQL, so rows with a NULL customertype are touched by neither
        ' step.
        Dim cmd As New SqlCommand("update  customer_records set status=1 where  company=@company and  model=@model and  meslno=@meslno and status=0 and customertype<>'Old customer'", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        i = cmd.ExecuteNonQuery
        ' This second step runs after the first, so it only sees rows that are still active, which
        ' are the 'Old customer' ones the first step skipped.
        Dim cmd1 As New SqlCommand("update  customer_records set amc_duedate=null where  company=@company and  model=@model and  meslno=@meslno and status=0 and customertype='Old customer'", con1, trans)
        cmd1.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd1.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd1.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd1.ExecuteNonQuery()
        Return i
    End Function
    ''' <summary>
    ''' Sets amc_duedate on the active customer rows of a machine that also match the exact name and
    ''' place.
    ''' </summary>
    Public Function updatecustomerrecordsDueDate(ByVal AMC_Duedate As Date, ByVal Name As String, ByVal Place As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("update  customer_records set amc_duedate=@AMC_Duedate where  company=@company and  model=@model and  meslno=@meslno and status=0 and name=@name and place=@place ", con1, trans)
        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@Name", SqlDbType.VarChar, 200).Value = Name
        cmd.Parameters.Add("@Place", SqlDbType.VarChar, 200).Value = Place
        cmd.Parameters.Add("@AMC_Duedate", SqlDbType.DateTime, 200).Value = AMC_Duedate
        i = cmd.ExecuteNonQuery
        Return i

    End Function
    ''' <summary>
    ''' Next customer_records slno: highest slno plus one, or 1 on an empty table. For example MAX
    ''' 57 gives 58. It runs on con.dupcon, which it does not open, and it stores the value in the
    ''' shared i.
    ''' </summary>
    Public Function GenerateID() As Integer
        Dim cmd As New SqlCommand(" select max(slno) from customer_records ", con.dupcon)
        ' IIf evaluates every argument, so ExecuteScalar runs twice on each call, once for the
        ' test and once for the value, even when the table is empty.
        i = IIf(Not IsDBNull(cmd.ExecuteScalar), cmd.ExecuteScalar, 0)
        Return i + 1
    End Function
    ''' <summary>
    ''' Header of an active dcqueuemaster invoice. No matching row makes Rows(0) throw, and a NULL
    ''' first column makes the function end without a Return and give Nothing.
    ''' </summary>
    Public Function fetchdcqueuemaster(ByVal invoiceno As String) As DataTable
        Dim dttable As New DataTable
        Dim da As New SqlDataAdapter("select    name , address , phone, place , salesdate,  taxamt , cess , total , discount , netamt , grtotal, bal,paidamt,saletype,mobile,mode,cn,camt,bank,chdate from dcqueuemaster where invoiceno=@invoiceno and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable)
        ' Fill leaves con.sqlcon open after the explicit open above, and this method never closes
        ' it.
        If dttable.Rows(0).Item(0) Is DBNull.Value Then
        Else
            Return dttable
        End If
    End Function
    ''' <summary>
    ''' Active dcqueue lines of an invoice. It has the same Rows(0) behaviour as fetchdcqueuemaster:
    ''' an exception when nothing matches, Nothing when the first ItemSlno is NULL.
    ''' </summary>
    Public Function dcqueuedetails(ByVal invoiceno As String) As DataTable
        Dim dttable2 As New DataTable
        Dim da As New SqlDataAdapter("select ItemSlno , Company , Model, MeSlno, Capacity, Garanty, Price, TaxPer,TaxAmt, total, stampedDate from dcqueue where invoiceno=@invoiceno and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable2)
        If dttable2.Rows(0).Item(0) Is DBNull.Value Then
        Else
            Return dttable2
        End If
    End Function
    ''' <summary>
    ''' Price of a stock unit from s_price. The last active row read for the company, model and
    ''' meslno wins, and no row gives 0.
    ''' </summary>
    Public Function FetchPrice(ByVal company As String, ByVal model As String, ByVal slno As String) As Double
        Dim price As Double
        Dim cmd As New SqlCommand("select s_price from machine_stock where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            ' CDbl of a NULL s_price throws an InvalidCastException.
            price = CDbl(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' machine_id of an active stock unit, or Nothing when no row matches.
    ''' </summary>
    Public Function FetchMachineID(ByVal company As String, ByVal model As String, ByVal slno As String) As String
        Dim cmd As New SqlCommand("select machine_id from machine_stock where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        ' This method does not open con.sqlcon, so it only works while the connection has been
        ' left open by an earlier call.
        Dim reader As SqlDataReader = cmd.ExecuteReader
        Dim id As String
        While reader.Read
            id = reader.Item(0)
        End While
        reader.Close()
        Return id
    End Function
    ''' <summary>
    ''' Reads one numeric column of a stock unit whose name is passed in mode. The last matching row
    ''' wins and no row gives 0.
    ''' </summary>
    Public Function Fetchtax(ByVal company As String, ByVal model As String, ByVal slno As String, ByVal mode As String) As Double
        Dim price As Double
        ' mode is placed in the SELECT list as a column name, so it must name a column of
        ' machine_stock. A value that is not such a column makes ExecuteReader throw.
        Dim cmd As New SqlCommand("select " & mode & " from machine_stock where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            price = CDbl(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return price
    End Function
    ''' <summary>
    ''' Minimum value text, made by joining minvalue and minunit, for a company/model; for example
    ''' 10 and "g" give "10g". No row gives Nothing.
    ''' </summary>
    Public Function Fetchminvalue(ByVal company As String, ByVal model As String) As String
        Dim cmd As New SqlCommand("select minvalue,minunit from mechine_details where status=0 and company=@COMPANY and model=@model and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim minvalue As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            Try
                ' If joining the two values throws, the Catch shows a message box and the loop
                ' continues, so minvalue keeps whatever it held before.
                minvalue = reader.Item(0) & reader.Item(1)
            Catch ex As Exception
                MsgBox("Please enter min value and max value!")
            End Try
        End While
        reader.Close()
        con.sqlcon.Close()
        Return minvalue
    End Function
    ''' <summary>
    ''' Maximum value text, joined from maxvalue and maxunit, like Fetchminvalue. If joining the
    ''' values throws, it shows a message and returns Nothing at once.
    ''' </summary>
    Public Function Fetchmaxvalue(ByVal company As String, ByVal model As String) As String
        Dim cmd As New SqlCommand("select maxvalue,maxunit from mechine_details where status=0 and company=@COMPANY and model=@model and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim maxvalue As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            Try
                maxvalue = reader.Item(0) & reader.Item(1)
            Catch ex As Exception
                MsgBox("Please enter min and max value")
                ' This return happens inside the read loop, before reader.Close and the connection
                ' close below run.
                Return Nothing
            End Try
        End While
        reader.Close()
        con.sqlcon.Close()
        Return maxvalue
    End Function
    ''' <summary>
    ''' Class text of a company/model from mechine_details. No row gives Nothing, and a NULL class
    ''' makes the String assignment throw.
    ''' </summary>
    Public Function FetchClass(ByVal company As String, ByVal model As String) As String
        Dim cmd As New SqlCommand("select class from mechine_details where status=0 and company=@COMPANY and model=@model and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim class1 As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            class1 = reader.Item(0)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return class1
    End Function
    ''' <summary>
    ''' Sensitivity text joined from sensitivity and sensmeasure for a company/model, taking the
    ''' last matching row; no row gives Nothing.
    ''' </summary>
    Public Function Fetchsensitivity(ByVal company As String, ByVal model As String) As String
        Dim cmd As New SqlCommand("select sensitivity,sensmeasure from mechine_details where status=0 and company=@COMPANY and model=@model and status=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim sensitiv As String
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            sensitiv = reader.Item(0) & reader.Item(1)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return sensitiv
    End Function
    ''' <summary>
    ''' Active dcqueuemaster header of an invoice, including the payment, lmo and bank columns. An
    ''' unknown invoice gives an empty table, not an exception.
    ''' </summary>
    Public Function fetchdcmaster(ByVal invoiceno As String) As DataTable
        Dim dttable As New DataTable
        Dim da As New SqlDataAdapter("select  name , address , phone, place , salesdate,  taxamt , cess , total , discount , netamt , grtotal, bal,paidamt,saletype,mobile,mode,cno,camt,bank,chdate,oldbalance,tin,cst,panchayath,lmo,lmoregion,type,exchange,fright,branch,accno,checkstate from dcqueuemaster where invoiceno=@invoiceno and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable)
        con.sqlcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' Full active sale header of an invoice for editing, covering the columns that
    ''' updatemachinemaster writes plus the print and rounding fields. An unknown invoice gives an
    ''' empty table.
    ''' </summary>
    Public Function fetchsalesmaster(ByVal invoiceno As String) As DataTable
        Dim dttable As New DataTable
        Dim da As New SqlDataAdapter("select  customer , address , phone, place , saledate,  taxamt , cess , total , discount , netamt , granttotal, balamt,paidamt,saletype,mobile,mode,cno,camt,bank,chdate,oldbalance,tin,cst,panchayath,lmo,lmoregion,type,exchange,paymode,payday,installamt,s_choice,state,fright,branch,accno,checkstate,status,nameinprint,addressinprint,temp_invoiceNo,saletype,forwarding,stamping,rounded,cgst,sgst,cu_gst, cu_state, cu_st_code,adv_settings,TCS,TDS from machine_sale_master where invoiceno=@invoiceno and status=0 ", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable)
        con.sqlcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' Active dcqueue lines of an invoice, including the stamping and range columns. An unknown
    ''' invoice gives an empty table.
    ''' </summary>
    Public Function fetchdcdetails(ByVal invoiceno As String) As DataTable
        Dim dttable1 As New DataTable
        Dim da As New SqlDataAdapter("select ItemSlno , Company , Model, MeSlno, Capacity, Garanty, Price, TaxPer,TaxAmt, total, stampedDate,certno,minvalue,maxvalue,sensitivity from dcqueue where invoiceno=@invoiceno and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable1)
        con.sqlcon.Close()
        Return dttable1
    End Function
    ''' <summary>
    ''' Active sale lines of an invoice with the tax split and the prevlmo columns that
    ''' insertsalereport writes. Lines stored by the shorter insert in insertsalereport's Catch have
    ''' NULL in the columns that insert leaves out.
    ''' </summary>
    Public Function fetchsalesdetails(ByVal invoiceno As String) As DataTable
        Dim dttable1 As New DataTable
        Dim da As New SqlDataAdapter("select ItemSlno , Company , Model, MeSlno, Capacity, Garanty, Price, TaxPer,TaxAmt, netvalue, stampedDate,certno,warantystatus,minvalue,maxvalue,sensitivity,mclass,Machine_Id,prevlmo, prevpanchayath, prevlmocircle,CGSTper,CGSTamt,SGSTper,SGSTamt,cess   from machine_sale_details where invoiceno=@invoiceno and status=0", con.sqlcon)
        da.SelectCommand.Parameters.Add("@invoiceno", SqlDbType.VarChar, 500).Value = invoiceno
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable1)
        con.sqlcon.Close()
        Return dttable1
    End Function

    ''' <summary>
    ''' Counts every machine_sale_master row regardless of status, so retired invoices are included.
    ''' </summary>
    Public Function getcountsalesmastermachine() As Integer
        Dim slno As Integer
        Dim cmd As New SqlCommand("select count(slno) from machine_sale_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            slno = reader.Item(0)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return slno
    End Function
    ''' <summary>
    ''' Same count over spares_sales_master, also ignoring status.
    ''' </summary>
    Public Function getcountsalesmasterspares() As Integer
        Dim slno As Integer
        Dim cmd As New SqlCommand("select count(slno) from spares_sales_master", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            slno = reader.Item(0)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return slno
    End Function
    ''' <summary>
    ''' Sets the code column of every demotable row to the fixed literal below. There is no WHERE
    ''' clause, so the return value is the number of rows in that table.
    ''' </summary>
    Public Function changedstatuslogin() As Integer
        Dim cmd As New SqlCommand("update demotable set code=@code", con.sqlcon)
        cmd.Parameters.Add("@code", SqlDbType.VarChar, 100).Value = "<ACTIVATION_CODE>"
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        i = cmd.ExecuteNonQuery
        con.sqlcon.Close()
        Return i
    End Function
    ''' <summary>
    ''' Active unsold (model, company) pairs from machine_stock. DISTINCT applies to the whole
    ''' select list despite the parentheses, so one model sold under two companies gives two rows.
    ''' </summary>
    Public Function countmodelreorderload() As DataTable
        Dim dttable As New DataTable
        Dim da As New SqlDataAdapter("select Distinct(model),company from machine_stock where  SOLDSTATUS=0 and status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable)
        con.sqlcon.Close()
        Return dttable
    End Function
    ''' <summary>
    ''' The same pairs limited to one company. No match makes Rows(0) throw. A NULL first model ends
    ''' the function without a Return, so it gives Nothing and leaves the connection open.
    ''' </summary>
    Public Function countmodelreorder(ByVal company As String) As DataTable
        Dim dttable As New DataTable
        Dim da As New SqlDataAdapter("select Distinct(model),company from machine_stock where  SOLDSTATUS=0 and status=0 and company=@company", con.sqlcon)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 250).Value = company
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dttable)
        ' Only this branch closes con.sqlcon before returning.
        If dttable.Rows(0).Item(0) Is DBNull.Value Then
        Else
            con.sqlcon.Close()
            Return dttable
        End If
    End Function
    ''' <summary>
    ''' Number of active, unsold stock rows for a company and model. COUNT always returns one row,
    ''' so the result is 0 rather than Nothing when none exist.
    ''' </summary>
    Public Function countqty(ByVal company As String, ByVal model As String) As Integer
        Dim cmd As New SqlCommand("select count(model) from machine_stock where status=0 and company=@company and model=@model and soldstatus=0", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        Dim value As Integer
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            value = reader.Item(0)
        End While
        reader.Close()
        con.sqlcon.Close()
        Return value
    End Function
    ''' <summary>
    ''' Models of a company in stamping_details that are active and unsold. Unlike
    ''' Loadmodelforstamping, there is no stampstatus test, so unstamped rows are included.
    ''' </summary>
    Public Function Loadmodelforpricelist(ByVal company As String) As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("select distinct(model) from stamping_details where status=0 and soldstatus=0 and company=@company", con.sqlcon)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            list.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' Same filter as Loadmodelforpricelist across all companies.
    ''' </summary>
    Public Function Loadmodelforpricelist1() As ArrayList
        Dim list As New ArrayList
        Dim cmd As New SqlCommand("select distinct(model) from stamping_details where status=0 and soldstatus=0", con.sqlcon)


        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            list.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' meslno values for a company and model that are active and unsold in stamping_details,
    ''' whatever their stampstatus.
    ''' </summary>
    Public Function Loadmeslnoforpricelist(ByVal company As String, ByVal model As String) As ArrayList
        Dim cName As New ArrayList
        Dim cmd As New SqlCommand("select distinct(meslno) from stamping_details where status=0 and soldstatus=0 and company=@company and model=@model", con.sqlcon)
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company

        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            cName.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return cName
    End Function
    ''' <summary>
    ''' Companies with unsold active machine_stock rows. The price-list model and meslno lists come
    ''' from stamping_details, so a company offered here may have no models there.
    ''' </summary>
    Public Function LoadCompanyforpricelist() As ArrayList
        Dim list As New ArrayList

        Dim cmd As New SqlCommand("select distinct(Company) from machine_stock where  SOLDSTATUS=0 and status=0", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim reader As SqlDataReader = cmd.ExecuteReader
        While reader.Read
            list.Add(reader.Item(0))
        End While
        reader.Close()
        con.sqlcon.Close()
        Return list
    End Function
    ''' <summary>
    ''' Guaranty of a machine from MECHINE_DETAILS inside the caller's transaction. This query
    ''' filters on meslno as well as company and model, unlike FetchGuaranty.
    ''' </summary>
    Public Function fetchwarrenty(ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal con1 As SqlConnection, ByVal trans As SqlTransaction) As Double
        Dim cmd As New SqlCommand("SELECT GUARANTY FROM  MECHINE_DETAILS where company=@company and model=@model and meslno =@meslno and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        Dim wc As Double
        ' With no matching row ExecuteScalar returns Nothing, which converts to 0. A NULL GUARANTY
        ' comes back as DBNull and throws on conversion to Double.
        wc = cmd.ExecuteScalar
        Return wc
    End Function
End Class
