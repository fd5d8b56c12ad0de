' A report form that splits the machines bought under one bill into two lists, using the bill
' number chosen in Cmbsearch. dgv lists machines that match a stamping request and dgv1 lists
' those that don't, and either list can be sent to stampedprint. When the form loads, it checks
' the active details rows for a missing billno and shows Button1 if it finds one. Button1 copies
' bill numbers from the master rows onto the details rows. Queries use con.sqlcon or con.dupcon,
' opening a closed connection before use and closing it after.
Imports System.Data.SqlClient
Public Class stampeditemsreport
    ''' <summary>
    ''' Results table kept at form level and refilled by GETSIMILARRECODS, which clears its rows
    ''' before each fill.
    ''' </summary>
    Dim DT As New DataTable
    Public Function CheckForNullPurchaseBill() As Boolean
        Dim IsAllBillNoExists As Boolean = True
        Dim cmd As SqlCommand = New SqlCommand("select billno from MECHINE_PURCHASE_DETAILS where status=0 ", con.dupcon)
        If (con.dupcon.State = ConnectionState.Closed) Then
            con.dupcon.Open()
        End If
        Dim sdr As SqlDataReader = cmd.ExecuteReader()
        ' The reader goes through every active row. One null billno is enough to make the result
        ' False, and an empty result leaves it True.
        While (sdr.Read())
            If (sdr.Item(0) Is DBNull.Value) Then
                IsAllBillNoExists = False
            End If
        End While
        con.dupcon.Close()
        Return IsAllBillNoExists
    End Function
    Dim con As New connectionclass
    Private Sub stampeditemsreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Button1 appears only when some active details row still has no bill number.
        If CheckForNullPurchaseBill() = False Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If
        Dim billTable As New DataTable
        ' The adapter opens and closes the connection itself for Fill, so no explicit Open is
        ' needed here.
        Dim da As New SqlDataAdapter("select BILLNO FROM MECHINE_PURCHASE_MASTER", con.sqlcon)
        da.Fill(billTable)
        Cmbsearch.Items.Clear()

        For i As Integer = 0 To billTable.Rows.Count - 1
            Cmbsearch.Items.Add(billTable.Rows(i)(0))
        Next

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbsearch.SelectedIndexChanged
        Dim DT2 As New DataTable
        Dim DT3 As New DataTable
        Dim DA1 As SqlDataAdapter
        Dim DA2 As SqlDataAdapter
        Dim X As Integer = 0
        Dim CHECK As String
        ' DT3 holds every active machine (details and master status 0) on the chosen bill, as
        ' company, model and serial.
        DA1 = New SqlDataAdapter("SELECT    A.COMPANY,A.MODEL,A.MESLNO,A.PURCHASENO FROM         MECHINE_PURCHASE_DETAILS A,MECHINE_PURCHASE_MASTER B WHERE A.PURCHASENO=B.PURCHASENO AND A.STATUS=0 AND B.STATUS=0 AND B.BILLNO=@PNO", con.sqlcon)
        DA1.SelectCommand.Parameters.Add("@PNO", SqlDbType.VarChar, 500).Value = Cmbsearch.Text.Trim
        DA1.Fill(DT3)
        ' DT2 holds machines on the bill that have a stamping request with the same make, model
        ' and serial, where the request's PNO equals the bill number.
        DA2 = New SqlDataAdapter("SELECT B.COMPANY,B.MODEL,B.MESLNO,C.PNO FROM MECHINE_PURCHASE_MASTER AS A, MECHINE_PURCHASE_DETAILS AS B,STAMPINGREQUEST AS C WHERE A.PURCHASENO=B.PURCHASENO AND C.PNO=A.BILLNO AND B.COMPANY=C.MAKE AND B.MODEL=C.MODEL AND B.MESLNO=C.MESLNO AND A.BILLNO=@pno", con.sqlcon)
        DA2.SelectCommand.Parameters.Add("@pno", SqlDbType.VarChar, 500).Value = Cmbsearch.Text.Trim
        DA2.Fill(DT2)
        dgv.Rows.Clear()
        For I = 0 To DT2.Rows.Count - 1
            dgv.Rows.Add()

            ' Row numbers shown to the user start at 1.
            dgv.Rows(I).Cells("Colslno1").Value = I + 1
            dgv.Rows(I).Cells("Colmake1").Value = DT2.Rows(I)(0)
            dgv.Rows(I).Cells("colmodel1").Value = DT2.Rows(I)(1)
            dgv.Rows(I).Cells("Colmeslno1").Value = DT2.Rows(I)(2)
        Next
        dgv1.Rows.Clear()
        ' A machine counts as unstamped when no DT2 row matches it on all three of company, model
        ' and serial. For example, if DT3 has three rows and one matches, dgv1 gets two rows,
        ' numbered 1 and 2.
        For i = 0 To DT3.Rows.Count - 1
            CHECK = "N"
            For J = 0 To DT2.Rows.Count - 1

                If (DT3.Rows(i)(0) = DT2.Rows(J)(0) And DT3.Rows(i)(1) = DT2.Rows(J)(1) And DT3.Rows(i)(2) = DT2.Rows(J)(2)) Then
                    CHECK = "Y"
                End If

            Next
            If CHECK = "N" Then

                ' X counts only the rows added to dgv1 and is separate from i, because matched DT3
                ' rows are skipped and leave gaps in i.
                dgv1.Rows.Add()
                dgv1.Rows(X).Cells("Colslno").Value = X + 1
                dgv1.Rows(X).Cells("Colmake").Value = DT3.Rows(i)(0)
                dgv1.Rows(X).Cells("Colmodel").Value = DT3.Rows(i)(1)
                dgv1.Rows(X).Cells("colmeslno").Value = DT3.Rows(i)(2)
                X = X + 1
            End If

        Next

    End Sub
    Public Function GETSIMILARRECODS(ByVal MAKE As String, ByVal MODEL As String, ByVal SLNO As String, ByVal PNO As Integer) As DataTable

        DT.Rows.Clear()
        Dim DA As New SqlDataAdapter("SELECT A.COMPANY,A.MODEL,A.MESLNO FROM MECHINE_PURCHASE_DETAILS A, STAMPINGREQUEST B WHERE A.COMPANY NOT IN (@MAKE)AND A.MODEL NOT IN(@MODEL)AND A.MESLNO NOT IN(@MESLNO)  AND B.PNO=@PNO", con.sqlcon)
        DA.SelectCommand.Parameters.Add("@MAKE", SqlDbType.VarChar, 500).Value = MAKE
        DA.SelectCommand.Parameters.Add("@MODEL", SqlDbType.VarChar, 500).Value = MODEL
        DA.SelectCommand.Parameters.Add("@MESLNO", SqlDbType.VarChar, 500).Value = SLNO
        DA.SelectCommand.Parameters.Add("@PNO", SqlDbType.VarChar, 500).Value = PNO
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        DA.Fill(DT)
        con.sqlcon.Close()
        Return Nothing
    End Function
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim X As Integer = 0
        Dim CMD As SqlCommand
        Dim DR As SqlDataReader

        ' The join repeats a master row once for each of its details rows. A purchase with three
        ' detail rows therefore comes back three times.
        CMD = New SqlCommand("SELECT A.BILLNO,A.PURCHASENO FROM MECHINE_PURCHASE_MASTER A, MECHINE_PURCHASE_DETAILS B WHERE A.PURCHASENO=B.PURCHASENO", con.dupcon)
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        DR = CMD.ExecuteReader()
        While (DR.Read())
            If (DR.HasRows()) Then
                ' UPDATEBILLNO returns rows affected, and X adds these up. With three detail rows,
                ' each of the three updates affects three rows, so the total reported is 9.
                X += UPDATEBILLNO(DR(0), DR(1))
            Else

            End If
        End While
        con.sqlcon.Close()
        MsgBox(X & "  No. Of BillNo added to MachinePurchaseDetails!")
    End Sub
    Public Function UPDATEBILLNO(ByVal BILLNO As String, ByVal PNO As Integer) As Integer
        Dim X As Integer = 0
        ' Sets the bill number on every details row that belongs to the given purchase number.
        Dim CMD As New SqlCommand("UPDATE MECHINE_PURCHASE_DETAILS SET BILLNO=@BILLNO WHERE PURCHASENO=@PNO", con.dupcon)
        CMD.Parameters.Add("@PNO", SqlDbType.Int).Value = PNO
        CMD.Parameters.Add("@BILLNO", SqlDbType.VarChar, 500).Value = BILLNO
        If (con.sqlcon.State = ConnectionState.Closed) Then
            con.sqlcon.Open()
        End If
        ' ExecuteNonQuery returns the number of rows the UPDATE changed.
        X = CMD.ExecuteNonQuery()
        con.sqlcon.Close()
        Return X
    End Function

    Private Sub btnprnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprnt.Click
        If dgv.Rows.Count > 0 Then

            ' Turning off the new-row placeholder makes Rows.Count include only data rows, so the
            ' loop reads no empty cells.
            dgv.AllowUserToAddRows = False
            Dim printTable As New DataTable
            printTable.Columns.Add("billno")
            printTable.Columns.Add("make")
            printTable.Columns.Add("model")
            printTable.Columns.Add("Meslno")
            printTable.Columns.Add("typ")
            For i = 0 To dgv.Rows.Count - 1
                printTable.Rows.Add()
                ' Every printed row carries the chosen bill number in upper case, plus a fixed
                ' label so the print form can tell the stamped list from the unstamped one.
                printTable.Rows(i)("billno") = Cmbsearch.Text.Trim.ToUpper
                printTable.Rows(i)("typ") = "Stamped Machines"
                printTable.Rows(i)("make") = dgv.Rows(i).Cells("Colmake1").Value
                printTable.Rows(i)("model") = dgv.Rows(i).Cells("Colmodel1").Value
                printTable.Rows(i)("Meslno") = dgv.Rows(i).Cells("Colmeslno1").Value

            Next

            stampedprint.PrintStamp(printTable)
            stampedprint.Show()

        Else
            MsgBox("No Records To Print", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprnt2.Click
        If dgv1.Rows.Count > 0 Then
            Dim printTable As New DataTable

            printTable.Columns.Add("billno")
            printTable.Columns.Add("make")
            printTable.Columns.Add("model")
            printTable.Columns.Add("meslno")
            printTable.Columns.Add("typ")

            For i = 0 To dgv1.Rows.Count - 1
                printTable.Rows.Add()
                ' DataTable column lookup ignores case here, so "billNo" finds the "billno"
                ' column.
                printTable.Rows(i)("billNo") = Cmbsearch.Text.Trim.ToUpper
                printTable.Rows(i)("typ") = "Unstamped Machines"
                printTable.Rows(i)("make") = dgv1.Rows(i).Cells("colmake").Value
                printTable.Rows(i)("model") = dgv1.Rows(i).Cells("colmodel").Value
                printTable.Rows(i)("meslno") = dgv1.Rows(i).Cells("Colmeslno").Value
            Next

            ' The unstamped report uses the same print form and the same column layout as the
            ' stamped one, and only the typ label differs.
            stampedprint.PrintStamp(printTable)
            stampedprint.Show()

        Else
            MsgBox("No Records To Print", MsgBoxStyle.Information)
        End If

    End Sub
End Class
