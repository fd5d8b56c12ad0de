' Loads one worksheet of an Excel workbook into the grid through the Excel ODBC driver, then
' writes each grid row as a machine record into the mechine_details table through SqlClient.
' Browse supplies the workbook path, its folder and a default sheet name, Button1 reads that sheet
' into dgv, and Button2 walks the grid rows and calls newmachine and insert for each one. The SQL
' methods share the class-level connection object's sqlcon and open it only when it is closed.
' insertcustomerrecords writes to customer_records through the same connection.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Public Class ImportFromMachineExcel
    Dim mac As New machinepurchaseentryclass
    Dim cs As New customersearchingclass
    Dim ms As New machinesalesentryclass
    ''' <summary>
    ''' Holds the sqlcon used by newmachine, insert and insertcustomerrecords.
    ''' </summary>
    Dim con As New connectionclass
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim dt As New DataTable
        ' The path is checked before the sheet name, so only the first missing input is reported.
        If txtexcelPath.Text = "" Then
            MsgBox("Please select an Exel Record")
        ElseIf txtExelSheetName.Text = "" Then
            MsgBox("please enter curresponding exel sheet name")
            txtExelSheetName.Focus()
        Else
            ' The local cs and con declared here shadow the class fields, so this ODBC connection
            ' is separate from con.sqlcon. dbq names the workbook and defaultdir names its folder,
            ' which Browse fills in.
            Dim cs As String = "Dsn=Excel Files;dbq=" & txtexcelPath.Text.Trim() & ";defaultdir=" & txtPath.Text.Trim & ";driverid=1046;maxbuffersize=2048;pagetimeout=5"
            MsgBox(cs)
            Dim con As New OdbcConnection(cs)
            ' Any "]" in the sheet name is doubled so that it stays inside the bracketed name, and
            ' "$" marks a worksheet. For example, the name sheet1 gives select * from [sheet1$].
            Dim str As String = "select * from [" & txtExelSheetName.Text.Trim.Replace("]", "]]") & "$]"
            MsgBox(str)
            Dim da As New OdbcDataAdapter(str, con)
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' Finally closes the connection even if Fill throws. The grid is only bound after a
            ' successful fill.
            Try
                da.Fill(dt)
            Finally
                con.Close()
            End Try
            dgv.DataSource = dt
        End If


    End Sub

    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtexcelPath.Text = OpenFileDialog1.FileName
            ' Keeps everything before the last backslash as the folder, so C:\data\m.xls gives
            ' C:\data.
            txtPath.Text = txtexcelPath.Text.Substring(0, txtexcelPath.Text.LastIndexOf("\"))
            txtExelSheetName.Text = "sheet1"
            txtExelSheetName.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Grid columns go into insert by position, not in order. Cell 1 goes to the model column,
        ' cell 0 to company, and cells 6 and 11 become guaranty and stampingcharge through Val,
        ' which turns blank text into 0. Both prices and taxper are always 0. Appending "" turns
        ' an empty cell into a blank string. newmachine runs first for each row and closes sqlcon,
        ' and insert then reopens it.
        For i As Integer = 0 To dgv.RowCount - 1
            insert(newmachine(), dgv.Rows(i).Cells(1).Value & "", dgv.Rows(i).Cells(0).Value & "", dgv.Rows(i).Cells(2).Value & "", dgv.Rows(i).Cells(4).Value & "", Val(dgv.Rows(i).Cells(6).Value & ""), 0, 0, 0, dgv.Rows(i).Cells(3).Value & "", dgv.Rows(i).Cells(5).Value & "", dgv.Rows(i).Cells(7).Value & "", dgv.Rows(i).Cells(9).Value & "", dgv.Rows(i).Cells(8).Value & "", dgv.Rows(i).Cells(10).Value & "", Val(dgv.Rows(i).Cells(11).Value & ""), dgv.Rows(i).Cells(12).Value & "", dgv.Rows(i).Cells(13).Value & "")
        Next
    End Sub

    ''' <summary>
    ''' Returns the next code as text, one more than the highest slno. For example, a maximum of 41
    ''' gives "42".
    ''' </summary>
    Function newmachine() As String
        Dim cmd As New SqlCommand("select max(slno) from  mechine_details", con.sqlcon)
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        Dim val = cmd.ExecuteScalar()
        Dim vl As Integer
        ' max over an empty table comes back as DBNull, so the first code is 1.
        If val Is DBNull.Value Then
            vl = 1
        Else
            vl = val + 1
        End If
        Dim res As String
        res = vl.ToString
        con.sqlcon.Close()
        Return res
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns an Object that holds the ExecuteNonQuery row
    ''' count. Each value is bound as a parameter instead of being joined into the SQL text.
    ''' </summary>
    Function insert(ByVal mecode As String, ByVal meslno As String, ByVal company As String, ByVal capacity As String, ByVal sensitivity As String, ByVal guaranty As Double, ByVal pprice As Double, ByVal sprice As Double, ByVal taxper As Double, ByVal capacitymeasure As String, ByVal sensmeasure As String, ByVal minvalue As String, ByVal maxvalue As String, ByVal minunit As String, ByVal maxunit As String, ByVal stampingcharge As Double, ByVal meclass As String, ByVal hsn As String)

        Dim str As Object = "INSERT INTO MECHINE_DETAILS(MECODE, model, COMPANY, CAPACITY, sensitivity, GUARANTY, PPRICE, SPRICE, TAXPer,sensmeasure,capacitymeasure,minvalue,maxvalue,minunit,maxunit,stampingcharge,class,hsn)VALUES(@MECODE, @MESLNO, @COMPANY, @CAPACITY, @sensitivity, @GUARANTY, @PPRICE, @SPRICE, @TAXPer,@sensmeasure,@capacitymeasure,@minvalue,@maxvalue,@minunit,@maxunit,@stampingcharge,@class,@hsn)"
        Dim cmd As New SqlCommand(str, con.sqlcon)
        cmd.Parameters.Add("@MECODE", SqlDbType.VarChar, 500).Value = mecode
        ' The @MESLNO placeholder fills the model column. SQL Server matches parameter names
        ' without regard to case, so @meslno binds to it.
        cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = meslno
        cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@class", SqlDbType.VarChar, 500).Value = meclass
        cmd.Parameters.Add("@capacity", SqlDbType.VarChar, 500).Value = capacity
        cmd.Parameters.Add("@sensitivity", SqlDbType.VarChar, 500).Value = sensitivity
        cmd.Parameters.Add("@sensmeasure", SqlDbType.VarChar, 500).Value = sensmeasure
        cmd.Parameters.Add("@capacitymeasure", SqlDbType.VarChar, 500).Value = capacitymeasure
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
        ' sqlcon is closed right after the insert, so the next newmachine call finds it closed and
        ' opens it again.
        Dim val As Object = cmd.ExecuteNonQuery()
        con.sqlcon.Close()

        Return val
    End Function

    Function insertcustomerrecords(ByVal name As String, ByVal address As String, ByVal place As String, ByVal phone As String, ByVal tin As String, ByVal cst As String, ByVal company As String, ByVal model As String, ByVal meslno As String, ByVal MachineID As String) As Integer
        ' customertype is fixed to 'Exel' and exelimportstatus to 0, and the rest come from the
        ' arguments.
        Dim cmd As New SqlCommand("INSERT INTO customer_records(name, address, place, phone, tin, cst, company, model, meslno,customertype,exelimportstatus,machine_id)vALUES(@name, @address, @place, @phone, @tin, @cst, @company, @model, @meslno,'Exel',0,@machine_id)", con.sqlcon)

        cmd.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = company
        cmd.Parameters.Add("@Model", SqlDbType.VarChar, 200).Value = model
        cmd.Parameters.Add("@Meslno", SqlDbType.VarChar, 200).Value = meslno
        cmd.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        cmd.Parameters.Add("@address", SqlDbType.VarChar, 200).Value = address
        cmd.Parameters.Add("@place", SqlDbType.VarChar, 200).Value = place
        cmd.Parameters.Add("@phone", SqlDbType.VarChar, 200).Value = phone
        cmd.Parameters.Add("@tin", SqlDbType.VarChar, 200).Value = tin
        cmd.Parameters.Add("@cst", SqlDbType.VarChar, 200).Value = cst
        cmd.Parameters.Add("@machine_id", SqlDbType.VarChar, 200).Value = MachineID


        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        ' The affected row count is returned, and sqlcon stays open afterwards.
        Dim i As Integer = cmd.ExecuteNonQuery()
        Return i
    End Function

End Class
