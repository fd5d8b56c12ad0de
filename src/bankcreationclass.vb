' Wraps SQL Server commands for bank accounts: adding and editing rows in bankcreation,
' soft-deleting them through status, building the next bank id, writing and removing balance rows,
' and appending TranscationHistory rows. Every method except loaddetails runs on con1 inside
' trans. The caller must open con1 first and, for grouped writes, set trans from
' con1.BeginTransaction, then commit or roll back itself. loaddetails uses the separate dupcon
' connection from connectionclass and opens and closes it itself. Rows with status=0 are live, and
' modifybank and loaddetails only touch those.
Imports System.Data.SqlClient
Public Class bankcreationclass
    Private con As New connectionclass
    ''' <summary>
    ''' Built from con.dupconstr but never opened here, so each command on it fails until the caller
    ''' opens it.
    ''' </summary>
    Public con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Stays Nothing until the caller assigns it. Once con1 has a pending transaction, SqlCommand
    ''' refuses to run unless this is that transaction.
    ''' </summary>
    Public trans As SqlTransaction
    ''' <summary>
    ''' Returns the row count from ExecuteNonQuery, so 1 for a successful insert. SQL errors
    ''' propagate to the caller.
    ''' </summary>
    Public Function insertbank(ByVal bid As String, ByVal bname As String, ByVal accno As String, ByVal accdate As DateTime, ByVal pdate As DateTime, ByVal iamt As Double, ByVal type As String, ByVal place As String, ByVal acHolder As String, ByVal fyear As String) As Integer

        Dim cmd As New SqlCommand("insert into bankcreation(bid,bname,accno,accdate,pdate,iamt,type,place,acHolder,fina_year)values(@bid,@bname,@accno,@accdate,@pdate,@iamt,@type,@place,@acHolder,@fina_year)", con1, trans)
        cmd.Parameters.Add("@bid", SqlDbType.VarChar, 500).Value = bid
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        ' The size argument has no effect on fixed-length types such as DateTime and Money.
        cmd.Parameters.Add("@accdate", SqlDbType.DateTime, 500).Value = accdate
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 500).Value = pdate
        cmd.Parameters.Add("@iamt", SqlDbType.Money, 500).Value = iamt
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@acHolder", SqlDbType.VarChar, 200).Value = acHolder
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i

    End Function
    ''' <summary>
    ''' Overwrites every column except bid and status.
    ''' </summary>
    Public Function modifybank(ByVal bid As String, ByVal bname As String, ByVal accno As String, ByVal accdate As DateTime, ByVal pdate As DateTime, ByVal iamt As Double, ByVal type As String, ByVal place As String, ByVal acHolder As String, ByVal fyear As String) As Integer

        ' The status=0 filter means a missing or soft-deleted bid updates nothing and returns 0
        ' rather than raising an error.
        Dim cmd As New SqlCommand("update bankcreation set bname=@bname,accno=@accno,accdate=@accdate,pdate=@pdate,iamt=@iamt,type=@type,place=@place,acHolder=@acHolder,fina_year=@fina_year where bid=@bid and status=0", con1, trans)
        cmd.Parameters.Add("@bid", SqlDbType.VarChar, 500).Value = bid
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@accdate", SqlDbType.DateTime, 500).Value = accdate
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 500).Value = pdate
        cmd.Parameters.Add("@iamt", SqlDbType.Money, 500).Value = iamt
        cmd.Parameters.Add("@type", SqlDbType.VarChar, 500).Value = type
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@acHolder", SqlDbType.VarChar, 200).Value = acHolder
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i

    End Function

    ''' <summary>
    ''' Soft delete: the row stays and only status becomes 1. No status filter is applied, so
    ''' calling it again still returns 1.
    ''' </summary>
    Public Function deletebank(ByVal bid As String) As Integer
        Try
            Dim cmd As New SqlCommand("update bankcreation set status=1 where bid=@bid", con1, trans)
            cmd.Parameters.Add("@bid", SqlDbType.VarChar, 500).Value = bid
            Dim i As Integer
            i = cmd.ExecuteNonQuery
            Return i
        Catch ex As Exception
            ' Rethrows with the stack intact, so callers see the original SqlException.
            Throw
        End Try

    End Function

    Public Function loaddetails() As DataTable
        Dim dt As New DataTable
        ' Leaves out fina_year and reads through dupcon instead of con1.
        Dim adp As New SqlDataAdapter("select bid,bname,accno,accdate,pdate,iamt,type,place,acHolder from bankcreation where status=0", con.dupcon)
        ' Opens only when closed, but the Close below always runs afterwards.
        If con.dupcon.State = ConnectionState.Closed Then con.dupcon.Open()
        adp.Fill(dt)
        con.dupcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Derives the id from max(slno), not from existing bid values. For example, a max of 7 yields
    ''' "B8", and an empty table gives DBNull and yields "B1".
    ''' </summary>
    Public Function generateid() As String
        Dim value As String
        Dim cmd As New SqlCommand("select max(slno) from bankcreation", con1, trans)
        Dim obj As Object
        obj = cmd.ExecuteScalar
        If obj Is DBNull.Value Then
            generateid = "B" & 1
        Else
            ' Implicit conversion stores the scalar as text, for example "7".
            value = obj
            ' + binds tighter than &. "7" + 1 becomes the number 8 through VB's string-to-number
            ' conversion, and "B" & 8 gives "B8".
            generateid = "B" & value + 1
        End If
        value = generateid.ToString
        Return value
    End Function

#Region "Insert Into Balance Table"


    ''' <summary>
    ''' Writes one balance row per call. camt, paidamt and bankstatus are stored exactly as passed,
    ''' with no check against existing rows.
    ''' </summary>
    Public Function insertintobalance(ByVal bid As String, ByVal bname As String, ByVal accno As String, ByVal place As String, ByVal mode As String, ByVal camt As Double, ByVal paidamt As Double, ByVal bankstatus As String, ByVal acHolder As String, ByVal fyear As String) As Integer
        Dim cmd As New SqlCommand("insert into balance(bid,bname,accno,mode,place,camt,paidamt,bankstatus,acHolder,fina_year)values(@bid,@bname,@accno,@mode,@place,@camt,@paidamt,@bankstatus,@acHolder,@fina_year)", con1, trans)
        cmd.Parameters.Add("@bid", SqlDbType.VarChar, 500).Value = bid
        cmd.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bname
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 500).Value = paidamt
        cmd.Parameters.Add("@bankstatus", SqlDbType.VarChar, 500).Value = bankstatus
        cmd.Parameters.Add("@acHolder", SqlDbType.VarChar, 200).Value = acHolder
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 200).Value = fyear


        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
    ''' <summary>
    ''' Unlike deletebank, this physically removes every balance row with the bid.
    ''' </summary>
    Public Function deletebalance(ByVal bid As String) As Integer
        Dim cmd As New SqlCommand("delete  from balance  where bid=@bid", con1, trans)
        cmd.Parameters.Add("@bid", SqlDbType.VarChar, 500).Value = bid
        Dim i As Integer
        i = cmd.ExecuteNonQuery
        Return i
    End Function
#End Region
    ''' <summary>
    ''' TotBal is stored exactly as passed. The caller must compute the running balance from the
    ''' withdrawal and payment amounts.
    ''' </summary>
    Public Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal Bank As String, ByVal Branch As String, ByVal TransDate As DateTime, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        Dim i As Integer = 0
        Dim cmd As New SqlCommand("INSERT INTO TranscationHistory (transId, Bid, Bank, Branch, transDate, AcNo,  withDraw, Invest, Balance,payid,particular,fina_year)VALUES(@transId, @Bid, @Bank, @Branch, @transDate, @AcNo,  @withDraw, @Invest, @Balance,@payid,@particular,@fina_year)", con1, trans)
        cmd.Parameters.Add("@transId", SqlDbType.VarChar, 50).Value = transid
        cmd.Parameters.Add("@Bid", SqlDbType.VarChar, 50).Value = Bid
        cmd.Parameters.Add("@Bank", SqlDbType.VarChar, 200).Value = Bank
        cmd.Parameters.Add("@branch", SqlDbType.VarChar, 250).Value = Branch
        cmd.Parameters.Add("@transDate", SqlDbType.DateTime, 50).Value = TransDate
        cmd.Parameters.Add("@acNo", SqlDbType.VarChar, 250).Value = acNo
        ' The parameters are added in a different order from the column list. This is harmless
        ' because SqlClient binds them by name.
        cmd.Parameters.Add("@payid", SqlDbType.VarChar, 250).Value = payid
        cmd.Parameters.Add("@withdraw", SqlDbType.Money, 250).Value = WithDrawamt
        cmd.Parameters.Add("@Invest", SqlDbType.Money, 250).Value = PayAmt
        cmd.Parameters.Add("@Balance", SqlDbType.Money, 250).Value = TotBal
        cmd.Parameters.Add("@particular", SqlDbType.VarChar, 250).Value = particular
        cmd.Parameters.Add("@fina_year", SqlDbType.VarChar, 200).Value = fyear
        ' Returns the rows inserted, normally 1.
        i = cmd.ExecuteNonQuery()
        Return i
    End Function
End Class
