Imports System.Data.SqlClient
Partial Public Class Receipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared otherexpensesclass instance that every ledger wrapper below uses, so the generate,
    ''' insert, modify, delete and lookup calls all go through one object.
    ''' </summary>
    Dim oe As New otherexpensesclass

    ''' <summary>
    ''' Receipt ids are "R" plus one more than the highest slno of payment, "R1" when empty. The
    ''' load-time id is read on its own connection, the save-time one inside the save.
    ''' </summary>
    Public Function generateid1() As String
        ' Reads outside any transaction, so the id shown at load is only a preview. The save
        ' computes its own id again through generateid.
        Dim cn As SqlConnection = con.dupcon
        ' Assigning to the function name sets the result but still lets the connection be closed
        ' on the next line before the function returns.
        generateid1 = nextid(cn, Nothing)
        cn.Close()
    End Function
    Public Function generateid() As String
        ' con1 must already be open and trans begun when this runs. btnPay_Click calls it only
        ' after BeginTransaction, so the read sees the save's own uncommitted rows.
        Return nextid(con1, trans)
    End Function
    Private Function nextid(ByVal cn As SqlConnection, ByVal tr As SqlTransaction) As String
        ' The max covers payment rows of every status and every year, so deleted rows still count
        ' toward the next number.
        Dim cmd As New SqlCommand("select max(slno) from payment", cn, tr)
        Dim result As Object = cmd.ExecuteScalar
        ' An empty payment table makes max return NULL, which comes back as DBNull rather than
        ' Nothing.
        If result Is DBNull.Value Then
            Return "R" & 1
        End If
        ' + binds tighter than &, so the addition happens before the concatenation. For example, a
        ' max of 41 gives 42 and the id "R42".
        Return "R" & CDbl(result) + 1
    End Function

    ''' <summary>
    ''' Live receipts of the year into dgv1, in the columns the Select button reads back.
    ''' </summary>
    Public Sub loadgrid()
        Dim dt As New DataTable
        Dim cn As SqlConnection = con.dupcon
        ' status=0 drops deleted receipts and cancelstate=0 drops cancelled ones, and rows come
        ' back in slno order.
        Dim da As New SqlDataAdapter("select id,stationname,incharge,bankname,mode,chno,chdate,pdate,paidamt,camt,tobank,accno,slno,cashstate,place from payment where status=0 and fina_year=@fina_year and cancelstate=0 order by slno", cn)
        ' txtfyear must hold the year before this call. An empty box matches only rows whose
        ' fina_year is empty.
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = txtfyear.Text.Trim
        da.Fill(dt)
        ' The connection is closed before the grid is touched, so only the filled DataTable is
        ' used after this.
        cn.Close()
        ' Cleared first so that repeated calls, such as after each save, do not append duplicates.
        dgv1.Rows.Clear()
        For i As Integer = 0 To dt.Rows.Count - 1
            ' n is read before Add so that it points at the row that Add inserts where the grid's
            ' new-row placeholder stood.
            Dim n As Integer = dgv1.NewRowIndex
            dgv1.Rows.Add()
            ' The Item indexes follow the select list order. Index 12 (slno) goes to colsid, 13
            ' (cashstate) to colsstate and 14 (place) to colbranch, so reordering the query breaks
            ' this mapping.
            dgv1.Rows(n).Cells("colid").Value = dt.Rows(i).Item(0)
            dgv1.Rows(n).Cells("colstation").Value = dt.Rows(i).Item(1)
            dgv1.Rows(n).Cells("colincharge").Value = dt.Rows(i).Item(2)
            dgv1.Rows(n).Cells("colbank").Value = dt.Rows(i).Item(3)
            dgv1.Rows(n).Cells("colmode").Value = dt.Rows(i).Item(4)
            dgv1.Rows(n).Cells("colchno").Value = dt.Rows(i).Item(5)
            dgv1.Rows(n).Cells("colchdate").Value = dt.Rows(i).Item(6)
            dgv1.Rows(n).Cells("colPaydate1").Value = dt.Rows(i).Item(7)
            dgv1.Rows(n).Cells("colPayment1").Value = dt.Rows(i).Item(8)
            dgv1.Rows(n).Cells("colcamt").Value = dt.Rows(i).Item(9)
            dgv1.Rows(n).Cells("coltobank").Value = dt.Rows(i).Item(10)
            dgv1.Rows(n).Cells("colaccno").Value = dt.Rows(i).Item(11)
            dgv1.Rows(n).Cells("colsid").Value = dt.Rows(i).Item(12)
            dgv1.Rows(n).Cells("colsstate").Value = dt.Rows(i).Item(13)
            dgv1.Rows(n).Cells("colbranch").Value = dt.Rows(i).Item(14)
        Next
    End Sub

    ''' <summary>
    ''' Suggestions from earlier receipts: the payer's bank, the purpose and the name.
    ''' </summary>
    Public Function autocompletebank() As AutoCompleteStringCollection
        ' Unlike the two subs below, this returns the collection for the caller to attach to a
        ' control.
        Return distinctpayment("bankname")
    End Function
    Public Sub autocompletePurpose()
        ' Append mode completes the typed text inline with the first match from earlier purposes.
        cbostation.AutoCompleteCustomSource = distinctpayment("stationname")
        cbostation.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbostation.AutoCompleteMode = AutoCompleteMode.Append
    End Sub
    Public Sub autocompleteName()
        txtincharge.AutoCompleteCustomSource = distinctpayment("incharge")
        txtincharge.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtincharge.AutoCompleteMode = AutoCompleteMode.Append
    End Sub
    Private Function distinctpayment(ByVal column As String) As AutoCompleteStringCollection
        Dim collection As New AutoCompleteStringCollection
        Dim cn As SqlConnection = con.dupcon
        ' The column name is concatenated into the SQL. Only the literal names "bankname",
        ' "stationname" and "incharge" are passed in. The values come from live receipts of every
        ' year.
        Dim cmd As New SqlCommand("select distinct(" & column & ") from payment where status=0", cn)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        While dr.Read
            ' NULL values are skipped, so the suggestion list holds only stored text.
            If Not dr.Item(0) Is DBNull.Value Then collection.Add(dr.Item(0))
        End While
        ' The reader is closed before its connection.
        dr.Close()
        cn.Close()
        Return collection
    End Function

    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        ' The form is cleared and then reloaded through payment_Load. After that, the Pay button
        ' and GroupBox5 are enabled again.
        clear()
        payment_Load(sender, e)
        btnPay.Enabled = True
        GroupBox5.Enabled = True
    End Sub

    ''' <summary>
    ''' Cash and bank calls of the save, modify and delete: each runs on con1 inside trans through
    ''' cashclass, bankdetailsclass and otherexpensesclass.
    ''' </summary>
    Function cashstatuscheck(ByVal company As String) As Integer
        ' Passing con1 and trans lets the check see changes that the current save has not yet
        ' committed.
        Return cash.cashstatuscheck(company, con1, trans)
    End Function
    Function getcashinhand(ByVal company As String) As DataTable
        ' Runs without con1 or trans, so it reads only committed data.
        Return cash.getcashinhand(company)
    End Function
    Function fetch_company() As String
        Return com.fetch_company
    End Function
    Function generate_otherexp_Id() As String
        ' "Receipt" is passed as the ledger type. The save adds the prefix "ca" to the returned
        ' id.
        Return oe.generate_otherexp_Id("Receipt", con1, trans)
    End Function
    Function insertotherexpenseswithidordinary(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal oeid As String, ByVal fyear As String) As Integer
        ' Forwards to insertotherexpenseswithidduplicate with a literal 0 in the seventh position.
        Return oe.insertotherexpenseswithidduplicate(id, paydate, amount, purpose, amounttype, type, 0, oeid, fyear, con1, trans)
    End Function
    Function modifyotherexpenseswithidordinary(ByVal id As String, ByVal paydate As Date, ByVal amount As Double, ByVal purpose As String, ByVal amounttype As String, ByVal type As String, ByVal oeid As String) As Integer
        Return oe.modifyotherexpenseswithidordinary(id, paydate, amount, purpose, amounttype, type, oeid, con1, trans)
    End Function
    Function deleteotherexpreport(ByVal id As String) As Integer
        Return oe.deleteotherexpreport(id, con1, trans)
    End Function
    Function getoeid(ByVal id As String) As String
        ' Reads outside the transaction, so it cannot see ledger rows added by a save that has not
        ' yet committed.
        Return oe.getoeid(id)
    End Function
    Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal BankName As String, ByVal Branch As String, ByVal TransDate As Date, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        Return bank.addTransation(transid, Bid, BankName, Branch, TransDate, acNo, WithDrawamt, PayAmt, TotBal, payid, particular, fyear, con1, trans)
    End Function
    Function generate_Trasaction_Id() As String
        Return bank.generate_Trasaction_Id(con1, trans)
    End Function
    Function getBankId(ByVal bankname As String, ByVal branch As String) As String
        Return bank.getBankId(bankname, branch, con1, trans)
    End Function
    Function gettransid(ByVal payid As String) As String
        ' Also reads outside the transaction.
        Return bank.gettransid(payid)
    End Function
    Function deletetrans(ByVal transid As String) As Integer
        ' The transaction id is deleted through cashclass.deletetrans, not through
        ' bankdetailsclass.
        Return cash.deletetrans(transid, con1, trans)
    End Function
    Function addcashtransaction(ByVal cashid As String, ByVal cashdate As Date, ByVal cashinc As Double, ByVal cashexp As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        Return cash.addcashtransaction(cashid, cashdate, cashinc, cashexp, payid, particular, fyear, con1, trans)
    End Function
    Function generate_cashTrasaction_Id() As String
        Return cash.generate_cashTrasaction_Id(con1, trans)
    End Function
    Function updatecashstatusfordelete(ByVal company As String, ByVal amount As Double) As Integer
        ' Calls subtractcashinhand, the counterpart of the addcashinhand used by updatecashstatus.
        Return cash.subtractcashinhand(company, amount, con1, trans)
    End Function
    Function getcashid(ByVal payid As String) As String
        Return cash.getcashid(payid, con1, trans)
    End Function
    Function delete_cashtrans(ByVal cashid As String) As Integer
        Return cash.deletecashtrans(cashid, con1, trans)
    End Function
    ''' <summary>
    ''' Takes a receipt's bank amount back out of the account (reverse of updatebalance).
    ''' </summary>
    Function updatebalance1(ByVal bname As String, ByVal place As String, ByVal accno As String, ByVal camt As Double, ByVal paidamt As Double) As Integer
        ' Only camt is passed on, matched by bank name, place and account number.
        Return bank.redusebankbalance(bname, place, accno, camt, con1, trans)
    End Function

    ''' <summary>
    ''' Update form of inserttopayment for a live receipt, inside the save's transaction. bankstate
    ''' and the year stay as saved.
    ''' </summary>
    Public Function modifypayment(ByVal id As String, ByVal stationname As String, ByVal incharge As String, ByVal bankname As String, ByVal mode As String, ByVal chno As String, ByVal chdate As Date, ByVal pdate As Date, ByVal paidamt As Double, ByVal camt As Double, ByVal tobank As String, ByVal accno As String, ByVal checkstate As Integer, ByVal cashstate As Integer, ByVal place As String, ByVal bankstate As Integer, ByVal flag As Integer) As Integer
        ' status=0 makes an update of a deleted receipt change 0 rows. fina_year is not among the
        ' columns set.
        Dim cmd As New SqlCommand("update payment set stationname=@stationname,incharge=@incharge,bankname=@bankname,mode=@mode,chno=@chno,chdate=@chdate,pdate=@pdate,paidamt=@paidamt,camt=@camt,tobank=@tobank,accno=@accno,checkstate=@checkstate,cashstate=@cashstate,place=@place where id=@id and status=0", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        cmd.Parameters.Add("@stationname", SqlDbType.VarChar, 500).Value = stationname
        cmd.Parameters.Add("@incharge", SqlDbType.VarChar, 500).Value = incharge
        cmd.Parameters.Add("@bankname", SqlDbType.VarChar, 500).Value = bankname
        cmd.Parameters.Add("@mode", SqlDbType.VarChar, 500).Value = mode
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        cmd.Parameters.Add("@chdate", SqlDbType.DateTime, 8).Value = chdate
        cmd.Parameters.Add("@pdate", SqlDbType.DateTime, 8).Value = pdate
        cmd.Parameters.Add("@paidamt", SqlDbType.Money, 500).Value = paidamt
        cmd.Parameters.Add("@camt", SqlDbType.Money, 500).Value = camt
        cmd.Parameters.Add("@tobank", SqlDbType.VarChar, 500).Value = tobank
        cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        cmd.Parameters.Add("@checkstate", SqlDbType.Bit, 10).Value = checkstate
        cmd.Parameters.Add("@cashstate", SqlDbType.Bit, 10).Value = cashstate
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        ' Returns the rows changed. 0 means no live receipt has this id.
        Return cmd.ExecuteNonQuery()
    End Function
    Public Function deletepayment(ByVal id As String) As Integer
        ' Soft delete only. loadgrid, the autocomplete lists, chequeflag and both duplication
        ' checks all filter on status=0, so the row disappears from them. Deleting the same id
        ' twice returns 0 the second time.
        Dim cmd As New SqlCommand("update payment set status=1 where id=@id and status=0", con1, trans)
        cmd.Parameters.Add("@id", SqlDbType.VarChar, 500).Value = id
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Passed and cancelled flags of this receipt's cheque, read from payment: the first two on
    ''' their own connection when a row is selected, the last two inside the modify.
    ''' </summary>
    Function getchequestatus1(ByVal tobank As String, ByVal place As String, ByVal accno As String, ByVal chno As String) As String
        Dim cn As SqlConnection = con.dupcon
        ' Uses its own connection because no transaction is open when a grid row is being
        ' selected.
        getchequestatus1 = chequeflag("chequestatus", tobank, place, accno, chno, cn, Nothing)
        cn.Close()
    End Function
    Function getcancelstatus(ByVal tobank As String, ByVal place As String, ByVal accno As String, ByVal chno As String) As String
        Dim cn As SqlConnection = con.dupcon
        getcancelstatus = chequeflag("cancelstate", tobank, place, accno, chno, cn, Nothing)
        cn.Close()
    End Function
    Function getchequestatus(ByVal tobank As String, ByVal place As String, ByVal accno As String, ByVal chno As String) As String
        ' Runs on con1 within trans, so it must be called between BeginTransaction and Commit.
        Return chequeflag("chequestatus", tobank, place, accno, chno, con1, trans)
    End Function
    Function getcancelstate(ByVal tobank As String, ByVal chno As String) As String
        ' Passing Nothing for place drops both the place and accno filters, so any account of
        ' tobank with this cheque number matches.
        Return chequeflag("cancelstate", tobank, Nothing, Nothing, chno, con1, trans)
    End Function
    ''' <summary>
    ''' The last non-null value of the flag among live receipts with this cheque, as "True" or
    ''' "False"; Nothing when none. place and accno narrow the match when given.
    ''' </summary>
    Private Function chequeflag(ByVal column As String, ByVal tobank As String, ByVal place As String, ByVal accno As String, ByVal chno As String, ByVal cn As SqlConnection, ByVal tr As SqlTransaction) As String
        ' The column name is concatenated into the SQL. Only "chequestatus" and "cancelstate" are
        ' passed in.
        Dim qry As String = "select " & column & " from payment where status=0 and tobank=@tobank and chno=@chno"
        If place IsNot Nothing Then qry = qry & " and place=@place and accno=@accno"
        Dim cmd As New SqlCommand(qry, cn, tr)
        cmd.Parameters.Add("@tobank", SqlDbType.VarChar, 500).Value = tobank
        cmd.Parameters.Add("@chno", SqlDbType.VarChar, 500).Value = chno
        ' This mirrors the test on the query text, so the @place and @accno parameters exist
        ' exactly when the SQL refers to them.
        If place IsNot Nothing Then
            cmd.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
            cmd.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        End If
        ' Starts as Nothing, and that is what is returned when no row matches or every value is
        ' NULL.
        Dim val As String
        Dim dr As SqlDataReader = cmd.ExecuteReader
        ' There is no order by, so the row read last is decided by the server. For example, rows
        ' True, NULL, False in that order give "False", because the NULL leaves the previous
        ' value.
        While dr.Read
            ' Implicit conversion turns a bit value into "True" or "False".
            If Not dr.Item(0) Is DBNull.Value Then val = dr.Item(0)
        End While
        dr.Close()
        Return val
    End Function

    Private Sub cbostation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbostation.KeyDown
        ' Enter moves focus from the purpose box to the name box.
        If e.KeyCode = Keys.Enter Then
            txtincharge.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both: rb5 takes the other part by cheque, rb6 as cash paid into the bank (no cheque).
    ''' </summary>
    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        If rb5.Checked = True Then
            txtbank.Enabled = True
            txtcno.Enabled = True
            ' Only the "Nil" set by rb6 is cleared, so a cheque number the user typed earlier is
            ' kept.
            If txtcno.Text = "Nil" Then txtcno.Text = ""
            txtcamt.Enabled = True
            dtpcdate.Enabled = True
        End If
    End Sub
    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        If rb6.Checked = True Then
            txtbank.Enabled = True
            ' The save treats "Nil" as a missing cheque number, the same as a blank, in the cheque
            ' modes.
            txtcno.Text = "Nil"
            txtcno.Enabled = False
            txtcamt.Enabled = True
            ' The date picker is disabled, but the save still sends dtpcdate's value as chdate.
            dtpcdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The bank's branches, then the branch's accounts (loadaccno).
    ''' </summary>
    Private Sub txttobank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttobank.SelectedIndexChanged
        ' Both lists are cleared so that branches and accounts of the previously chosen bank do
        ' not remain. Accounts come back only after a branch is picked.
        cbobranch.Items.Clear()
        txtaccno.Items.Clear()
        ' Only the first column of each returned row is added as a branch.
        Dim dt As DataTable = bank.getbranch_dupe(txttobank.Text)
        For j As Integer = 0 To dt.Rows.Count - 1
            cbobranch.Items.Add(dt.Rows(j)(0))
        Next
    End Sub
    Private Sub cbobranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbobranch.SelectedIndexChanged
        ' Every branch change reloads the account list for the bank and branch now chosen.
        loadaccno()
    End Sub
End Class
