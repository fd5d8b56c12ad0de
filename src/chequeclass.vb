Imports System.Data.SqlClient
''' <summary>
''' Cheques waiting at the bank, for chequedetails and Bankchequedetails. The mode picks the table:
''' "0" sales and "1" purchase cheques (bank_detailsnew, type 0/1), "2" payment vouchers (withdraw),
''' "3" receipts (payment). A cheque is entered with checkstate 1 and leaves the bank balance alone;
''' passing sets chequestatus 1 and posts the amount to balance and TranscationHistory (money in for
''' sales and receipts, out for purchases and payments); cancelling sets cancelstate 1. Rows are
''' keyed by slno.
''' </summary>
Public Class chequeclass
    Dim con As New connectionclass
    Dim bank As New bankdetailsclass

    ''' <summary>
    ''' Select list and table of a mode, in the grid's order: slno, id, chno, chdate, bank, branch,
    ''' accno, name, amount.
    ''' </summary>
    Private Function chequequery(ByVal mode As String) As String
        If mode = "0" Or mode = "1" Then
            Return "select slno,id,chno,chdate,bankname,branch,accno,purpose,amount from bank_detailsnew where type=@type and "
        ElseIf mode = "2" Then
            Return "select slno,id,chno,chdate,bname,place,accno,purpose,chamt from withdraw where "
        ElseIf mode = "3" Then
            Return "select slno,id,chno,chdate,tobank,place,accno,stationname,camt from payment where "
        End If
        Return ""
    End Function
    Private Function chequetable(ByVal mode As String) As String
        If mode = "2" Then Return "withdraw"
        If mode = "3" Then Return "payment"
        Return "bank_detailsnew"
    End Function

    ''' <summary>
    ''' Cheques of a mode by cheque date and year. state is "Pending", "Passed" or "Cancelled"; a
    ''' bank name narrows the list to that bank, branch and account.
    ''' </summary>
    Function loadcheques(ByVal mode As String, ByVal state As String, ByVal fdate As Date, ByVal tdate As Date, ByVal fyear As String, Optional ByVal bankname As String = "", Optional ByVal branch As String = "", Optional ByVal accno As String = "") As DataTable
        Dim dt As New DataTable
        Dim qry As String = chequequery(mode)
        If qry = "" Then Return dt
        qry = qry & "status=0 and checkstate=1 and fina_year=@fina_year and chdate between @fdate and @tdate"
        If state = "Passed" Then
            qry = qry & " and chequestatus=1"
        ElseIf state = "Cancelled" Then
            qry = qry & " and cancelstate=1"
        Else
            qry = qry & " and chequestatus=0 and cancelstate=0"
        End If
        If bankname <> "" Then
            If mode = "0" Or mode = "1" Then
                qry = qry & " and bankname=@bank and branch=@branch and accno=@accno"
            ElseIf mode = "2" Then
                qry = qry & " and bname=@bank and place=@branch and accno=@accno"
            Else
                qry = qry & " and tobank=@bank and place=@branch and accno=@accno"
            End If
        End If
        Dim cn As SqlConnection = con.dupcon
        Dim da As New SqlDataAdapter(qry & " order by chdate,slno", cn)
        If mode = "0" Or mode = "1" Then da.SelectCommand.Parameters.Add("@type", SqlDbType.Bit, 10).Value = IIf(mode = "1", 1, 0)
        da.SelectCommand.Parameters.Add("@fina_year", SqlDbType.VarChar, 500).Value = fyear
        da.SelectCommand.Parameters.Add("@fdate", SqlDbType.DateTime, 100).Value = fdate.Date
        da.SelectCommand.Parameters.Add("@tdate", SqlDbType.DateTime, 100).Value = tdate.Date
        If bankname <> "" Then
            da.SelectCommand.Parameters.Add("@bank", SqlDbType.VarChar, 500).Value = bankname
            da.SelectCommand.Parameters.Add("@branch", SqlDbType.VarChar, 500).Value = branch
            da.SelectCommand.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        End If
        da.Fill(dt)
        cn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Passes one pending cheque in a single transaction. Returns 1 when passed, 0 when the row is
    ''' no longer pending.
    ''' </summary>
    Function passcheque(ByVal mode As String, ByVal slno As Long, ByVal fyear As String) As Integer
        Dim con1 As New SqlConnection(con.dupconstr)
        Dim trans As SqlTransaction
        con1.Open()
        trans = con1.BeginTransaction
        Try
            Dim cmd As New SqlCommand(chequequery(mode) & "slno=@slno and status=0 and chequestatus=0 and cancelstate=0", con1, trans)
            If mode = "0" Or mode = "1" Then cmd.Parameters.Add("@type", SqlDbType.Bit, 10).Value = IIf(mode = "1", 1, 0)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                trans.Rollback()
                con1.Close()
                Return 0
            End If
            Dim r As DataRow = dt.Rows(0)
            Dim bname As String = r(4)
            Dim branch As String = r(5)
            Dim accno As String = r(6)
            Dim amt As Double = r(8)
            cmd = New SqlCommand("update " & chequetable(mode) & " set chequestatus=1 where slno=@slno", con1, trans)
            cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
            cmd.ExecuteNonQuery()
            If bank.checkbankstate(bname, branch, accno, con1, trans) = 0 Then
                bank.changebankstate(bname, branch, accno, con1, trans)
            End If
            If mode = "0" Or mode = "3" Then
                bank.addbankbalance1(accno, amt, bname, branch, con1, trans)
                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(bname, branch, con1, trans), bname, branch, CDate(r(3)), accno, 0, amt, 0, r(1), r(7) & "-Cheque Passed", fyear, con1, trans)
            Else
                bank.redusebankbalance(bname, branch, accno, amt, con1, trans)
                bank.addTransation(bank.generate_Trasaction_Id(con1, trans), bank.getBankId(bname, branch, con1, trans), bname, branch, CDate(r(3)), accno, amt, 0, 0, r(1), r(7) & "-Cheque Passed", fyear, con1, trans)
            End If
            trans.Commit()
            con1.Close()
            Return 1
        Catch ex As Exception
            trans.Rollback()
            con1.Close()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Cancels one pending cheque. A cancelled payment voucher also gets state 'false', which the
    ''' cancelled-cheque report reads.
    ''' </summary>
    Function cancelcheque(ByVal mode As String, ByVal slno As Long) As Integer
        Dim qry As String = "update " & chequetable(mode) & " set cancelstate=1"
        If mode = "2" Then qry = qry & ",state='false'"
        Dim cn As SqlConnection = con.dupcon
        Dim cmd As New SqlCommand(qry & " where slno=@slno and status=0 and chequestatus=0 and cancelstate=0", cn)
        cmd.Parameters.Add("@slno", SqlDbType.BigInt, 100).Value = slno
        Dim i As Integer = cmd.ExecuteNonQuery
        cn.Close()
        Return i
    End Function
End Class
