' A Windows form for keeping bank account records: it lists saved banks in a grid and adds,
' modifies or deletes a bank together with its opening balance row and its initial row in
' TranscationHistory. Add, modify and delete each open bc.con1, store a new transaction in
' bc.trans and run every write on it, so the bank, balance and history changes commit or roll back
' as one. The helper functions built on bc.con1 and bc.trans therefore work only between that
' Open/BeginTransaction and the Commit or Rollback. Clicking a grid row's select cell copies the
' row into the input fields for modify or delete, unless checkbankstate reports the bank as
' locked. Each button first checks the user rights loaded in the Load handler.
Imports System.Data.SqlClient
Public Class Bankcreation
    ''' <summary>
    ''' Its dupcon connection is used by checkbankstate and modifytranstable.
    ''' </summary>
    Dim con As New connectionclass()
    Dim bc As New bankcreationclass()
    ''' <summary>
    ''' Supplies the financial year table read in the Load handler.
    ''' </summary>
    Dim fc As New Finantialclass
    ''' <summary>
    ''' Rights are set from master1.lblUser in the Load handler, and each button checks them before
    ''' any validation.
    ''' </summary>
    Dim User As New clsUserRights

    ''' <summary>
    ''' Runs when the form opens and again from btnrefresh_Click, so it also acts as the reset that
    ''' refills the id, grid and financial year.
    ''' </summary>
    Private Sub Bankcreation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtid.Focus()
        ' The combo is fixed to its first item and disabled, so only selecting a grid row, through
        ' cboCD.Text, can change credit/debit.
        cboCD.SelectedIndex = 0
        cboCD.Enabled = False
        Dim id As String
        Try
            User.SetUserRights(master1.lblUser.Text.Trim)
            ' The id is generated inside a committed transaction only so it can be shown;
            ' btnadd_Click calls generateid again at save time and overwrites txtid with that
            ' value.
            bc.con1.Open()
            bc.trans = bc.con1.BeginTransaction
            id = bc.generateid()
            bc.trans.Commit()
            bc.con1.Close()
        Catch ex As Exception
            ' On any failure the connection is closed and id stays Nothing, so txtid ends up blank
            ' and every button stops with the refresh prompt.
            If bc.con1.State <> ConnectionState.Closed Then
                bc.con1.Close()
            End If
        End Try

        txtid.Text = id
        loadgrid()

        'setting the financial year
        Dim td As New DataTable
        td = fc.fetch_fina_year
        Try
            ' The year text joins the first two columns of row 0, e.g. 2023 and 2024 give
            ' "2023/2024"; an empty table throws IndexOutOfRangeException, caught here to ask the
            ' user to set the year.
            txtfyear.Text = td.Rows(0).Item(0) & "/" & td.Rows(0).Item(1)
        Catch ex As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If User.Right_To_Add_Mst = False Then
            MsgBox("You have no right to Add master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtid.Text = "" Then
            MsgBox("Please enter the refresh button", MsgBoxStyle.Information, "Bankcreation")
            Exit Sub
        End If

        If txtbname.Text.Trim = "" Then
            MsgBox("Please enter the bank name!", MsgBoxStyle.Information, "bankcreation")
            txtbname.Focus()
            Exit Sub
        End If

        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter the place!", MsgBoxStyle.Information, "bankcreation")
            txtplace.Focus()
            Exit Sub
        End If

        If txtaccno.Text.Trim = "" Then
            MsgBox("Please enter the account nunber!", MsgBoxStyle.Information, "bankcreation")
            txtaccno.Focus()
            Exit Sub
        End If

        If txtiamt.Text.Trim = "" Then
            MsgBox("Please enter the initial amount!", MsgBoxStyle.Information, "bankcreation")
            txtiamt.Focus()
            Exit Sub
        End If

        ' After this check, the later Val and Double conversions of txtiamt get a numeric string.
        If Not IsNumeric(txtiamt.Text.Trim) Then
            MsgBox("Please enter the initial amount!", MsgBoxStyle.Information, "bankcreation")
            txtiamt.Focus()
            Exit Sub
        End If

        If cboCD.Text = "" Then
            MsgBox("Please select credit/debit!", MsgBoxStyle.Information, "bankcreation")
            cboCD.Focus()
            Exit Sub
        End If

        'checking if bank exists
        Dim f As Boolean
        ' Stopping at Count - 2 skips the grid's trailing blank new row. Bank names are stored
        ' upper-cased, so only the input is upper-cased, while the account is upper-cased on both
        ' sides. Place is not compared, so the same bank and account at another place still counts
        ' as a duplicate. Only rows currently loaded in the grid are checked.
        For i As Integer = 0 To dgv.Rows.Count - 2
            f = (dgv.Rows(i).Cells("colbank").Value = txtbname.Text.Trim.ToUpper) And (UCase(dgv.Rows(i).Cells("colaccount").Value) = txtaccno.Text.Trim.ToUpper)

            If f = True Then
                MsgBox("Bank details already entered!", MsgBoxStyle.Information)
                ' Refresh clears the inputs and reloads the form before leaving.
                btnrefresh_Click(sender, e)
                Exit Sub
            End If
        Next
        Dim k As Integer
        Dim td As Integer
        Try
            bc.con1.Open()
            bc.trans = bc.con1.BeginTransaction
            ' The bank row gets a freshly generated id, shown in txtid. The balance and transaction
            ' rows below use txtid.Text, so all three share one key.
            txtid.Text = bc.generateid()
            ' The insert count decides whether balance and history rows are written; if it is 0, k
            ' stays 0 and the empty transaction still commits before "Failed to add" is shown.
            td = bc.insertbank(txtid.Text, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, CDate(accdate.Value.ToShortDateString), CDate(pdate.Value.ToShortDateString), txtiamt.Text.Trim, cboCD.Text, txtplace.Text.ToUpper.Trim, "", txtfyear.Text.Trim)
            If td > 0 Then
                ' Credit stores the amount as positive in the balance row and in history's Invest
                ' column. Debit stores it negated, e.g. "500" becomes -500, and puts it in
                ' history's withDraw column. The history Balance is 0 in both cases.
                If cboCD.Text = "Credit" Then
                    ' generate_Trasaction_Id and getBankId run on the same transaction, so
                    ' getBankId can find the bank row inserted just above. It matches on name and
                    ' place only, and the history row's payid is set to txtid so modify and delete
                    ' can find it later.
                    k = bc.insertintobalance(txtid.Text, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, txtplace.Text.ToUpper.Trim, "Nil", txtiamt.Text, 0, cboCD.Text, "", txtfyear.Text.Trim)

                    'inserting current balance in transaction table
                    addTransation(generate_Trasaction_Id, getBankId(txtbname.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper), txtbname.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, CDate(pdate.Value.ToShortDateString), txtaccno.Text, 0, txtiamt.Text, 0, txtid.Text, "Initial current Balance", txtfyear.Text.Trim)
                ElseIf cboCD.Text = "Debit" Then
                    k = bc.insertintobalance(txtid.Text, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, txtplace.Text.ToUpper.Trim, "Nil", -Val(txtiamt.Text), 0, cboCD.Text, "", txtfyear.Text.Trim)

                    'inserting current balance in transaction table
                    addTransation(generate_Trasaction_Id, getBankId(txtbname.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper), txtbname.Text.Trim.ToUpper, txtplace.Text.Trim.ToUpper, CDate(pdate.Value.ToShortDateString), txtaccno.Text, txtiamt.Text, 0, 0, txtid.Text, "Initial current Balance", txtfyear.Text.Trim)
                End If
            End If

            ' The commit keeps all three inserts together.
            bc.trans.Commit()
            bc.con1.Close()
        Catch ex As Exception
            ' Rollback undoes the bank, balance and history rows together, and setting k to 0
            ' makes "Failed to add" follow this error box.
            MsgBox("Failed to Add the Records!..." & ex.Message, MsgBoxStyle.OkOnly)
            k = 0
            bc.trans.Rollback()
            bc.con1.Close()
        End Try

        ' Success is judged only by the balance insert count; addTransation's result is not
        ' checked.
        If k > 0 Then
            MsgBox("Records added successfully to the database!", MsgBoxStyle.OkOnly)
            btnrefresh_Click(sender, e)
            loadgrid()
        Else
            MsgBox("Failed to add", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from bc.loaddetails. Column positions 0 to 7 map to id, bank, account,
    ''' account date, date, initial amount, type and place, and colslno numbers the rows from 1.
    ''' </summary>
    Sub loadgrid()
        Dim td As New DataTable
        td.Rows.Clear()
        dgv.Rows.Clear()
        td = bc.loaddetails()

        Dim rowindex As Integer
        For i As Integer = 0 To td.Rows.Count - 1
            ' NewRowIndex is read before Add because Add puts the row above the blank new row, so
            ' the added row takes the index the new row had.
            rowindex = dgv.NewRowIndex
            dgv.Rows.Add()
            dgv.Rows(rowindex).Cells("colslno").Value = i + 1
            dgv.Rows(rowindex).Cells("colbid").Value = td.Rows(i).Item(0)
            dgv.Rows(rowindex).Cells("colbank").Value = td.Rows(i).Item(1)
            dgv.Rows(rowindex).Cells("colaccount").Value = td.Rows(i).Item(2)
            dgv.Rows(rowindex).Cells("colaccdate").Value = td.Rows(i).Item(3)
            dgv.Rows(rowindex).Cells("coldate").Value = td.Rows(i).Item(4)
            dgv.Rows(rowindex).Cells("coliamt").Value = td.Rows(i).Item(5)
            dgv.Rows(rowindex).Cells("coltype").Value = td.Rows(i).Item(6)
            dgv.Rows(rowindex).Cells("colplace").Value = td.Rows(i).Item(7)
        Next
    End Sub

    ''' <summary>
    ''' cboCD and txtfyear are not touched here; the Load handler resets them.
    ''' </summary>
    Sub clear()
        txtid.Text = ""
        txtbname.Text = ""
        txtaccno.Text = ""
        txtiamt.Text = ""
        txtplace.Text = ""
        accdate.Value = Date.Today
        pdate.Value = Date.Today
    End Sub

    ''' <summary>
    ''' Re-enables btnadd, which selecting a grid row disables.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        clear()
        Bankcreation_Load(sender, e)
        btnadd.Enabled = True
    End Sub

    Private Sub btnmodify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodify.Click
        If User.Right_To_Mod_Mst = False Then
            MsgBox("You have no right to Modify master", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtid.Text = "" Then
            MsgBox("Please enter the refresh button", MsgBoxStyle.Information, "Bankcreation")
            Exit Sub
        End If

        If txtbname.Text.Trim = "" Then
            MsgBox("Please enter the bank name!", MsgBoxStyle.Information, "bankcreation")
            txtbname.Focus()
            Exit Sub
        End If

        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter the place!", MsgBoxStyle.Information, "bankcreation")
            txtplace.Focus()
            Exit Sub
        End If


        If txtaccno.Text.Trim = "" Then
            MsgBox("Please enter the account nunber!", MsgBoxStyle.Information, "bankcreation")
            txtaccno.Focus()
            Exit Sub
        End If

        If txtiamt.Text.Trim = "" Then
            MsgBox("Please enter the initial amount!", MsgBoxStyle.Information, "bankcreation")
            txtiamt.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtiamt.Text.Trim) Then
            MsgBox("Please enter the initial amount!", MsgBoxStyle.Information, "bankcreation")
            txtiamt.Focus()
            Exit Sub
        End If

        If cboCD.Text = "" Then
            MsgBox("Please select credit/debit!", MsgBoxStyle.Information, "bankcreation")
            cboCD.Focus()
            Exit Sub
        End If

        Dim k As Integer
        k = 0
        Dim td, m As Integer
        Try
            bc.con1.Open()
            bc.trans = bc.con1.BeginTransaction
            ' The update is keyed on txtid, which holds the selected row's colbid.
            td = bc.modifybank(txtid.Text.Trim, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, CDate(accdate.Value.ToShortDateString), CDate(pdate.Value.ToShortDateString), txtiamt.Text.Trim, cboCD.Text, txtplace.Text.ToUpper.Trim, "", txtfyear.Text.Trim)
            If td > 0 Then
                ' The old balance row is deleted and written again with the new amount and sign.
                ' If the delete affects no rows, no new balance is written and k stays 0, but the
                ' commit still keeps the bank update.
                m = bc.deletebalance(txtid.Text)
                If m > 0 Then
                    If cboCD.Text = "Credit" Then
                        k = bc.insertintobalance(txtid.Text, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, txtplace.Text.ToUpper.Trim, "Nil", txtiamt.Text, 0, cboCD.Text, "", txtfyear.Text.Trim)

                        'inserting current balance in transaction table
                        modifytranstable(txtid.Text.Trim, txtbname.Text.Trim, txtplace.Text.Trim, txtaccno.Text.Trim, CDate(pdate.Value.ToShortDateString), 0, txtiamt.Text.Trim, txtid.Text.Trim, "Initial current Balance")
                    ElseIf cboCD.Text = "Debit" Then
                        k = bc.insertintobalance(txtid.Text, txtbname.Text.ToUpper.Trim, txtaccno.Text.Trim, txtplace.Text.ToUpper.Trim, "Nil", -Val(txtiamt.Text), 0, cboCD.Text, "", txtfyear.Text.Trim)

                        'inserting current balance in transaction table
                        modifytranstable(txtid.Text.Trim, txtbname.Text.Trim, txtplace.Text.Trim, txtaccno.Text.Trim, CDate(pdate.Value.ToShortDateString), txtiamt.Text.Trim, 0, txtid.Text.Trim, "Initial current Balance")
                    End If
                End If
            End If
            ' The commit keeps the bank update, balance replacement and history update together.
            bc.trans.Commit()
            bc.con1.Close()
        Catch ex As Exception
            ' The rollback undoes every write made so far in this transaction; k = 0 makes "Failed
            ' to modify!" follow the error text.
            k = 0
            bc.trans.Rollback()
            bc.con1.Close()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        If k > 0 Then
            MsgBox("Records modified successfully!", MsgBoxStyle.Information)

            loadgrid()
            ' Refresh calls the Load handler, which reloads the grid again and re-enables btnadd.
            btnrefresh_Click(sender, e)
        Else
            MsgBox("Failed to modify!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If User.Right_To_Del_Mst = False Then
            MsgBox("You have no right to Delete master", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If txtid.Text = "" Then
            MsgBox("Please enter the refresh button", MsgBoxStyle.Information, "Bankcreation")
            Exit Sub
        End If

        If txtbname.Text.Trim = "" Then
            MsgBox("Please enter the bank name!", MsgBoxStyle.Information, "bankcreation")
            txtbname.Focus()
            Exit Sub
        End If

        If txtplace.Text.Trim = "" Then
            MsgBox("Please enter the place!", MsgBoxStyle.Information, "bankcreation")
            txtplace.Focus()
            Exit Sub
        End If


        If txtaccno.Text.Trim = "" Then
            MsgBox("Please enter the account nunber!", MsgBoxStyle.Information, "bankcreation")
            txtaccno.Focus()
            Exit Sub
        End If

        If txtiamt.Text.Trim = "" Then
            MsgBox("Please enter the initial amount!", MsgBoxStyle.Information, "bankcreation")
            txtiamt.Focus()
            Exit Sub
        End If

        If cboCD.Text = "" Then
            MsgBox("Please select credit/debit!", MsgBoxStyle.Information, "bankcreation")
            cboCD.Focus()
            Exit Sub
        End If

        Dim k As Integer
        Dim p As Integer
        Try
            bc.con1.Open()
            bc.trans = bc.con1.BeginTransaction
            ' Only when the bank row is deleted are the balance row and the history row also
            ' removed.
            k = bc.deletebank(txtid.Text)
            If k > 0 Then
                ' p, the balance delete count, alone decides the success message.
                p = bc.deletebalance(txtid.Text.Trim)

                'for deleting initial amt in transaction table
                deletetrans(gettransid(txtbname.Text.Trim, txtplace.Text.Trim, txtaccno.Text.Trim, txtid.Text.Trim))
            End If
            bc.trans.Commit()
            bc.con1.Close()
        Catch ex As Exception
            ' The exception is swallowed; after the rollback the user sees only "Failed to
            ' delete!".
            p = 0
            bc.trans.Rollback()
            bc.con1.Close()
        End Try
        If p > 0 Then
            MsgBox("Records deleted successfully!", MsgBoxStyle.Information)
            loadgrid()
            btnrefresh_Click(sender, e)
        Else
            MsgBox("Failed to delete!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Only clicks in the colselect column act. btnadd is disabled so the loaded row can't be added
    ''' again until refresh.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.Columns(e.ColumnIndex).Name = "colselect" Then
            btnadd.Enabled = False
            ' The blank new row's bank cell is Nothing, which VB treats as equal to "", so
            ' clicking it resets the form.
            If dgv.CurrentRow.Cells("colbank").Value = "" Then
                btnrefresh_Click(sender, e)
                Exit Sub
            End If

            Dim k As Integer
            ' A result of 1 blocks loading the row, so a locked bank can't be modified or deleted
            ' from this form, and btnadd stays disabled until refresh.
            k = checkbankstate(dgv.CurrentRow.Cells("colbank").Value, dgv.CurrentRow.Cells("colplace").Value, dgv.CurrentRow.Cells("colaccount").Value)
            If k = 1 Then
                MsgBox("Cannot modify", MsgBoxStyle.Information)
                Exit Sub
            Else
                txtid.Text = dgv.CurrentRow.Cells("colbid").Value
                txtbname.Text = dgv.CurrentRow.Cells("colbank").Value
                txtplace.Text = dgv.CurrentRow.Cells("colplace").Value
                txtaccno.Text = dgv.CurrentRow.Cells("colaccount").Value
                accdate.Value = dgv.CurrentRow.Cells("colaccdate").Value
                pdate.Value = dgv.CurrentRow.Cells("coldate").Value
                ' The amount is rounded to two decimals for display, e.g. 1234.5678 shows as
                ' 1234.57.
                txtiamt.Text = Math.Round(dgv.CurrentRow.Cells("coliamt").Value, 2)
                ' Setting Text still selects the matching item even though the combo is disabled.
                cboCD.Text = dgv.CurrentRow.Cells("coltype").Value
            End If
        End If
    End Sub

    'for removing bankcreation constraint in stock
    Function checkbankstate(ByVal bankname As String, ByVal branch As String, ByVal accno As String) As Integer
        ' Returns 1 when the last matching active row's bankstate reads as "True" or 1, otherwise
        ' 0; with no matching row it stays 0. It runs on con.dupcon, not inside bc.trans, and
        ' closes that connection afterwards.
        checkbankstate = 0
        Dim com As New SqlCommand("select bankstate from bankcreation where status=0 and bname=@bname and place=@place and accno=@accno", con.dupcon)
        com.Parameters.Add("@bname", SqlDbType.VarChar, 500).Value = bankname
        com.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = branch
        com.Parameters.Add("@accno", SqlDbType.VarChar, 500).Value = accno
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim dr As SqlDataReader
        dr = com.ExecuteReader
        While dr.Read
            If dr(0) = "True" Or dr(0) = 1 Then
                checkbankstate = 1
            Else
                checkbankstate = 0
            End If
        End While
        dr.Close()
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' Inserts one history row on bc.con1 within bc.trans and returns the number of rows affected.
    ''' The caller passes withDraw, Invest and Balance amounts in that order.
    ''' </summary>
    Function addTransation(ByVal transid As String, ByVal Bid As String, ByVal Bank As String, ByVal Branch As String, ByVal TransDate As Date, ByVal acNo As String, ByVal WithDrawamt As Double, ByVal PayAmt As Double, ByVal TotBal As Double, ByVal payid As String, ByVal particular As String, ByVal fyear As String) As Integer
        addTransation = 0
        Dim com As SqlCommand
        com = New SqlCommand("INSERT INTO TranscationHistory (transId, Bid, Bank, Branch, transDate, AcNo,  withDraw, Invest, Balance,payid,particular,fina_year)VALUES(@transId, @Bid, @Bank, @Branch, @transDate, @AcNo,  @withDraw, @Invest, @Balance,@payid,@particular,@fina_year)", bc.con1, bc.trans)
        com.Parameters.Add("@transId", SqlDbType.VarChar, 50).Value = transid
        com.Parameters.Add("@Bid", SqlDbType.VarChar, 50).Value = Bid
        com.Parameters.Add("@Bank", SqlDbType.VarChar, 200).Value = Bank
        com.Parameters.Add("@branch", SqlDbType.VarChar, 250).Value = Branch
        com.Parameters.Add("@transDate", SqlDbType.DateTime, 50).Value = TransDate
        com.Parameters.Add("@acNo", SqlDbType.VarChar, 250).Value = acNo
        com.Parameters.Add("@payid", SqlDbType.VarChar, 250).Value = payid

        com.Parameters.Add("@withdraw", SqlDbType.Money, 250).Value = WithDrawamt
        com.Parameters.Add("@Invest", SqlDbType.Money, 250).Value = PayAmt
        com.Parameters.Add("@Balance", SqlDbType.Money, 250).Value = TotBal
        com.Parameters.Add("@particular", SqlDbType.VarChar, 250).Value = particular

        com.Parameters.Add("@fina_year", SqlDbType.VarChar, 200).Value = fyear
        addTransation = com.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Updates the active history row whose payid matches and returns the affected count. It leaves
    ''' Balance and fina_year unchanged, and its command runs on bc.con1 within bc.trans.
    ''' </summary>
    Function modifytranstable(ByVal bid As String, ByVal bank As String, ByVal branch As String, ByVal acno As String, ByVal transdate As Date, ByVal withdraw As Double, ByVal invest As Double, ByVal payid As String, ByVal particular As String) As Integer
        Dim com As New SqlCommand("update TranscationHistory set bid=@bid,bank=@bank,branch=@branch,acno=@acno,transdate=@transdate,withdraw=@withdraw,invest=@invest,particular=@particular where status=0 and payid=@payid", bc.con1, bc.trans)
        com.Parameters.Add("@Bid", SqlDbType.VarChar, 50).Value = bid
        com.Parameters.Add("@Bank", SqlDbType.VarChar, 200).Value = bank
        com.Parameters.Add("@branch", SqlDbType.VarChar, 250).Value = branch
        com.Parameters.Add("@transDate", SqlDbType.DateTime, 50).Value = transdate
        com.Parameters.Add("@acNo", SqlDbType.VarChar, 250).Value = acno
        com.Parameters.Add("@payid", SqlDbType.VarChar, 250).Value = payid
        com.Parameters.Add("@withdraw", SqlDbType.Money, 250).Value = withdraw
        com.Parameters.Add("@Invest", SqlDbType.Money, 250).Value = invest
        com.Parameters.Add("@particular", SqlDbType.VarChar, 250).Value = particular
        If con.dupcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        modifytranstable = com.ExecuteNonQuery
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' A soft delete: the row stays in the table but drops out of the status=0 filters used by
    ''' gettransid and modifytranstable. If transid is Nothing, no row is updated.
    ''' </summary>
    Function deletetrans(ByVal transid As String) As Integer
        Dim com As New SqlCommand("update TranscationHistory set status=1 where transid=@transid", bc.con1, bc.trans)
        com.Parameters.Add("@transId", SqlDbType.VarChar, 50).Value = transid
        deletetrans = com.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Matches active banks by name and place only. When several rows match, the last one read is
    ''' returned; with no match the function returns Nothing.
    ''' </summary>
    Function getBankId(ByVal bank As String, ByVal branch As String) As String
        Dim com As New SqlCommand("Select Bid from BankCreation where Bname=@bname and place=@place and status=0", bc.con1, bc.trans)
        com.Parameters.Add("@bname", SqlDbType.VarChar, 200).Value = bank
        com.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = branch

        Dim dr As SqlDataReader = com.ExecuteReader
        While dr.Read
            getBankId = dr(0)
        End While
        dr.Close()
    End Function

    ''' <summary>
    ''' The next id is "Trans" plus the highest slno plus 1, e.g. a maximum of 41 gives "Trans42".
    ''' An empty table makes MAX return NULL, giving "Trans1". It must run inside bc.trans so it
    ''' reads rows the current transaction has written.
    ''' </summary>
    Function generate_Trasaction_Id() As String
        Dim com As New SqlCommand("select max(slno) from TranscationHistory", bc.con1, bc.trans)
        Dim id As String
        Dim obj As Object = com.ExecuteScalar
        If obj Is DBNull.Value Then
            id = "Trans" & 1
        Else
            Dim a As String = obj
            ' + binds tighter than &, so the string "41" is converted and added to 1 first, then
            ' joined to "Trans".
            id = "Trans" & (a) + 1
        End If
        generate_Trasaction_Id = id.ToString
    End Function

    ''' <summary>
    ''' Returns the transid of the last matching active history row, or Nothing when none matches.
    ''' </summary>
    Function gettransid(ByVal bank As String, ByVal branch As String, ByVal acno As String, ByVal payid As String) As String
        Dim com As New SqlCommand("select transid from TranscationHistory where bank=@bank and branch=@branch and acno=@acno and status=0 and payid=@payid", bc.con1, bc.trans)
        com.Parameters.Add("@bank", SqlDbType.VarChar, 200).Value = bank
        com.Parameters.Add("@branch", SqlDbType.VarChar, 200).Value = branch
        com.Parameters.Add("@acno", SqlDbType.VarChar, 200).Value = acno
        com.Parameters.Add("@payid", SqlDbType.VarChar, 200).Value = payid

        Dim dr As SqlDataReader = com.ExecuteReader
        While dr.Read
            gettransid = dr(0)
        End While
        dr.Close()
    End Function

    ''' <summary>
    ''' Enter moves focus forward through id, name, place, account, amount and the add button;
    ''' Escape in the later fields steps back one field.
    ''' </summary>
    Private Sub txtid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtid.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtbname.Focus()
        End If
    End Sub

    Private Sub txtbname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbname.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtplace.Focus()
        End If
    End Sub

    Private Sub txtplace_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtplace.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaccno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtbname.Focus()
        End If
    End Sub

    Private Sub txtaccno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtaccno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtiamt.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtplace.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps straight to btnadd, past cboCD, which the Load handler disables.
    ''' </summary>
    Private Sub txtiamt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtiamt.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnadd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtaccno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to the add button and Escape returns to the amount field.
    ''' </summary>
    Private Sub cboCD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCD.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnadd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            txtiamt.Focus()
        End If
    End Sub
End Class
