Imports System.Data.SqlClient
''' <summary>
''' Data access for cash in hand (cashstatus, one live row per company), its history
''' (cashtransactionhistory) and bank deposits (DEPOSIT_BANK). Methods that take con1 and trans run
''' on the caller's connection and transaction and neither open nor close it. The rest open their
''' own connection from con.dupcon and close it afterwards, so they commit at once. Rows are
''' soft-deleted: status 0 is live, status 1 is deleted. The bank side of a deposit reuses
''' bankdetailsclass on that own connection.
''' </summary>
Public Class cashclass
    Dim con As New connectionclass
    Dim bank As New bankdetailsclass
    Dim qry As String

    ''' <summary>
    ''' Runs in the caller's transaction and returns 1 when cashstatus is set for the company.
    ''' </summary>
    Function checkcashstate(ByVal company As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim count As Integer = 0
        Dim cmd As New SqlClient.SqlCommand("select cashstatus from cashstatus where company=@company and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader
        While dr.Read
            If dr.Item(0) Is System.DBNull.Value Then
                count = 0
            ElseIf dr.Item(0) = "True" Or dr.Item(0) = 1 Then
                count = 1
            Else
                count = 0
            End If
        End While
        dr.Close()
        Return count
    End Function
    ''' <summary>
    ''' Only flips cashstatus from 0 to 1; the result tells whether this call made the change.
    ''' </summary>
    Function changecashstate(ByVal company As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update cashstatus set cashstatus=1 where company=@company and status=0 and cashstatus=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Number of live cashstatus rows for the company. 0 means the cash in hand entry has not
    ''' been made yet, and callers roll back with "please do the cashinhand entry".
    ''' </summary>
    Function cashstatuscheck(ByVal company As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("select count(*) from cashstatus where company=@company and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        Return CInt(cmd.ExecuteScalar)
    End Function
    ''' <summary>
    ''' Adds to the company's live cash in hand and marks cashstatus as 1 in the same statement.
    ''' </summary>
    Function addcashinhand(ByVal company As String, ByVal amount As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update cashstatus set cashinhand=cashinhand+@cashinhand,cashstatus=1 where company=@company and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@cashinhand", SqlDbType.Money, 500).Value = amount
        Return cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Takes the amount out of the company's live cash in hand. The balance is not checked and can
    ''' go below zero.
    ''' </summary>
    Function subtractcashinhand(ByVal company As String, ByVal amount As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update cashstatus set cashinhand=cashinhand-@cashinhand,cashstatus=1 where company=@company and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@cashinhand", SqlDbType.Money, 500).Value = amount
        Return cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Cash in hand as seen inside the caller's transaction. The caller has already posted its
    ''' movements of amount, so a negative result means the cash does not cover them.
    ''' </summary>
    Function CheckNegativeCash(ByVal company As String, ByVal amount As Double, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Double
        Dim bal As Double = 0
        Dim cmd As New SqlClient.SqlCommand("select cashinhand from cashstatus where company=@company and status=0", con1, trans)
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            If Not dr.Item(0) Is System.DBNull.Value Then bal = dr.Item(0)
        End While
        dr.Close()
        Return bal
    End Function
    ''' <summary>
    ''' Live cash in hand row of the company; callers read Rows(0)(0). No row gives an empty table.
    ''' </summary>
    Function getcashinhand(ByVal company As String) As DataTable
        Dim dt As New DataTable
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim da As New SqlClient.SqlDataAdapter("select cashinhand from cashstatus  where company=@company and status=0 ", cn)
        da.SelectCommand.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        da.Fill(dt)
        cn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Next cash history id is "cash" plus one more than the highest slno, e.g. a max of 41 gives
    ''' "cash42"; an empty table gives "cash1". Deleted rows still count toward the max.
    ''' </summary>
    Public Function generate_cashTrasaction_Id(ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As SqlCommand = New SqlCommand("select max(slno) from cashtransactionhistory", con1, trans)
        Dim id As String
        Dim num As Object = cmd.ExecuteScalar()
        If num Is DBNull.Value Then
            id = "cash" & 1
        Else
            Dim sid As String
            sid = num
            id = "cash" & sid + 1
        End If
        Return id
    End Function
    Public Function generate_cashTrasaction_Id() As String
        Dim cn As SqlClient.SqlConnection = con.dupcon
        generate_cashTrasaction_Id = Me.generate_cashTrasaction_Id(cn, Nothing)
        cn.Close()
    End Function
    ''' <summary>
    ''' Writes one history row inside the caller's transaction: cashinc for money coming in,
    ''' cashexp for money going out. payid ties the row to the voucher that caused it.
    ''' </summary>
    Function addcashtransaction(ByVal cashid As String, ByVal cashdate As Date, ByVal cashinc As Double, ByVal cashexp As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        qry = "insert into cashtransactionhistory(cashid,cashdate,cashinc,cashexp,payid,particular,fina_year)values(@cashid,@cashdate,@cashinc,@cashexp,@payid,@particular,@fina_year)"
        Dim cmd As New SqlClient.SqlCommand(qry, con1, trans)
        cmd.Parameters.Add("@cashid", SqlDbType.VarChar, 200).Value = cashid
        cmd.Parameters.Add("@cashdate", SqlDbType.DateTime, 100).Value = cashdate
        cmd.Parameters.Add("@cashinc", SqlDbType.Money, 100).Value = cashinc
        cmd.Parameters.Add("@cashexp", SqlDbType.Money, 100).Value = cashexp
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        cmd.Parameters.Add("@particular", SqlDbType.VarChar, 500).Value = particular
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Return cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Deposit form: same row on its own connection. refid is the deposit id, which the deposit
    ''' form also passes as payid, so it is found again through payid.
    ''' </summary>
    Function addcashtransaction(ByVal cashid As String, ByVal cashdate As Date, ByVal cashinc As Double, ByVal cashexp As Double, ByVal payid As String, ByVal particular As String, ByVal refid As String, ByVal fyear As String) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        addcashtransaction = Me.addcashtransaction(cashid, cashdate, cashinc, cashexp, payid, particular, fyear, cn, Nothing)
        cn.Close()
    End Function
    ''' <summary>
    ''' cashid of the live history row for payid; the last row read wins, Nothing when none.
    ''' </summary>
    Function getcashid(ByVal payid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As String
        Dim cmd As New SqlClient.SqlCommand("select cashid from cashtransactionhistory where  status=0 and payid=@payid", con1, trans)
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid
        Dim val As String
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        While dr.Read
            val = dr.Item(0)
        End While
        dr.Close()
        Return val
    End Function
    Function getcashid(ByVal payid As String, ByVal refid As String) As String
        Dim cn As SqlClient.SqlConnection = con.dupcon
        getcashid = Me.getcashid(payid, cn, Nothing)
        cn.Close()
    End Function
    ''' <summary>
    ''' Marks the history row deleted inside the caller's transaction.
    ''' </summary>
    Function deletecashtrans(ByVal cashid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update cashtransactionhistory set status=1 where cashid=@cashid", con1, trans)
        cmd.Parameters.Add("@cashid", SqlDbType.VarChar, 200).Value = cashid
        Return cmd.ExecuteNonQuery
    End Function
    Function delete_cashtrans(ByVal cashid As String) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        delete_cashtrans = Me.deletecashtrans(cashid, cn, Nothing)
        cn.Close()
    End Function

    ''' <summary>
    ''' Next deposit id: "DE" plus one more than the highest slno of DEPOSIT_BANK, "DE1" when empty.
    ''' </summary>
    Function generate_deposit_Id() As String
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim cmd As New SqlClient.SqlCommand("select max(slno) from DEPOSIT_BANK", cn)
        Dim obj As Object = cmd.ExecuteScalar
        cn.Close()
        If obj Is System.DBNull.Value Then
            Return "DE" & 1
        End If
        Return "DE" & CStr(CDbl(obj) + 1)
    End Function
    ''' <summary>
    ''' Inserts the deposit on its own connection and returns the rows inserted.
    ''' </summary>
    Function insertinto_deposit(ByVal incharge As String, ByVal amt As Double, ByVal ddate As Date, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal id As String, ByVal fyear As String) As Integer
        qry = "insert into DEPOSIT_BANK(id,incharge,ddate,amt,bank,branch,accno,fina_year)values(@id,@incharge,@ddate,@amt,@bank,@branch,@accno,@fina_year)"
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim cmd As New SqlClient.SqlCommand(qry, cn)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@ddate", SqlDbType.DateTime, 100).Value = ddate
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim count = cmd.ExecuteNonQuery()
        cn.Close()
        Return count
    End Function
    ''' <summary>
    ''' Only a live deposit changes; a deleted or unknown id returns 0.
    ''' </summary>
    Function modify_deposit(ByVal incharge As String, ByVal amt As Double, ByVal ddate As Date, ByVal bank As String, ByVal branch As String, ByVal accno As String, ByVal id As String) As Integer
        qry = "update DEPOSIT_BANK set incharge=@incharge,ddate=@ddate,amt=@amt,bank=@bank,branch=@branch,accno=@accno where id=@id and status=0"
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim cmd As New SqlClient.SqlCommand(qry, cn)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@ddate", SqlDbType.DateTime, 100).Value = ddate
        cmd.Parameters.Add("@amt", SqlDbType.Money, 100).Value = amt
        cmd.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        Dim count = cmd.ExecuteNonQuery()
        cn.Close()
        Return count
    End Function
    Function delete_depost(ByVal id As String) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim cmd As New SqlClient.SqlCommand("update DEPOSIT_BANK set status=1 where id=@id and status=0", cn)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Dim count = cmd.ExecuteNonQuery()
        cn.Close()
        Return count
    End Function
    ''' <summary>
    ''' Live deposits of the year, columns in the order the deposit grid reads them.
    ''' </summary>
    Function loadgrid(ByVal fyear As String) As DataTable
        Dim dt As New DataTable
        Dim cn As SqlClient.SqlConnection = con.dupcon
        Dim da As New SqlClient.SqlDataAdapter("select id,incharge,ddate,amt,bank,branch,accno from DEPOSIT_BANK where status=0 and fina_year=@fina_year order by slno", cn)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.Fill(dt)
        cn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Bank and cash side of a deposit: each runs the bankdetailsclass or cash statement above on
    ''' its own connection, with no transaction, and commits at once.
    ''' </summary>
    Function updatebalance(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal camt As Double) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        updatebalance = bank.addbankbalance1(accno, camt, bname, place, cn, Nothing)
        cn.Close()
    End Function
    Function modifybalance(ByVal accno As String, ByVal camt As Double) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        modifybalance = bank.redusebankbalance1(accno, camt, cn, Nothing)
        cn.Close()
    End Function
    Function updatecashstatus(ByVal company As String, ByVal amount As Double) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        updatecashstatus = addcashinhand(company, amount, cn, Nothing)
        cn.Close()
    End Function
    Function updatecashstatus_formodify(ByVal company As String, ByVal amount As Double) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        updatecashstatus_formodify = subtractcashinhand(company, amount, cn, Nothing)
        cn.Close()
    End Function
    Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal BankName As String, ByVal Branch As String, ByVal TransDate As Date, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        addTransation = bank.addTransation(transid, Bid, BankName, Branch, TransDate, acNo, WithDrawamt, PayAmt, TotBal, payid, particular, fyear, cn, Nothing)
        cn.Close()
    End Function
    Function generate_Trasaction_Id() As String
        Dim cn As SqlClient.SqlConnection = con.dupcon
        generate_Trasaction_Id = bank.generate_Trasaction_Id(cn, Nothing)
        cn.Close()
    End Function
    Function getBankId(ByVal bankname As String, ByVal branch As String) As String
        Dim cn As SqlClient.SqlConnection = con.dupcon
        getBankId = bank.getBankId(bankname, branch, cn, Nothing)
        cn.Close()
    End Function
    Function gettransid(ByVal payid As String) As String
        Return bank.gettransid(payid)
    End Function
    ''' <summary>
    ''' Marks one TranscationHistory row deleted by its transid, inside the caller's transaction or
    ''' (deposit form) on its own connection.
    ''' </summary>
    Function deletetrans(ByVal transid As String, ByVal con1 As SqlClient.SqlConnection, ByVal trans As SqlClient.SqlTransaction) As Integer
        Dim cmd As New SqlClient.SqlCommand("update TranscationHistory set status=1 where transid=@transid", con1, trans)
        cmd.Parameters.Add("@transid", SqlDbType.VarChar, 50).Value = transid
        Return cmd.ExecuteNonQuery
    End Function
    Function deletetrans(ByVal transid As String) As Integer
        Dim cn As SqlClient.SqlConnection = con.dupcon
        deletetrans = Me.deletetrans(transid, cn, Nothing)
        cn.Close()
    End Function
End Class
