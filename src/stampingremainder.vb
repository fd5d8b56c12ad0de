' Lists active stamping_details records whose todate falls on or before ten days past the date in
' dtpdate, shows them in dgv, and lets the user print a reminder report or act on a single row.
' Filter combos are filled from st at load, each with a prompt at index 0 that means no filter.
' The date picker, the name box, the combos, Activated and the search button all route to
' LoadGrid, which adds a WHERE condition only for filters that are set. Printing copies the grid
' rows, plus addresses looked up in customer_records, into restampingremainder_print and shows a
' Crystal report built from that table. Grid button columns open other forms prefilled from the
' current row, or set status=1 on the record so it leaves the list.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Public Class stampingremainder
    ''' <summary>
    ''' Data-access helper behind the loadreport* methods and the combo loaders; its loaders receive
    ''' the picker date as short date text and return DataTables, except Loadlmo, which returns an
    ''' ArrayList.
    ''' </summary>
    Dim st As New stampingremainderclass
    ''' <summary>
    ''' Supplies sqlcon, which most queries here use, and dupcon, which the print-table truncate and
    ''' LoadCustID use; the lookup functions below open sqlcon only when it reports Closed and close
    ''' it after Fill.
    ''' </summary>
    Dim con As New connectionclass
    Public rptpath As String
    ''' <summary>
    ''' dt is replaced by the print-table contents each time a report is built; locals named dt and
    ''' dt1 inside methods shadow these fields and leave them untouched.
    ''' </summary>
    Public dt, dt1, dt2, dt3 As New DataTable
    ''' <summary>
    ''' Supplies fetchstampcharge, whose first cell becomes the fee shown on the forms opened from
    ''' the grid.
    ''' </summary>
    Dim stamp As New stampingclass
    ''' <summary>
    ''' Supplies the minimum, maximum and sensitivity values, looked up by company and model, when a
    ''' stamping request is opened from the grid.
    ''' </summary>
    Dim se As New machinesalesentryclass

    ''' <summary>
    ''' Reloads the grid whenever the form regains focus, so changes made in the forms opened from
    ''' the grid, which hide this one, appear when it is shown again.
    ''' </summary>
    Private Sub stampingremainder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call btnsearch_Click(sender, e)
    End Sub
    ''' <summary>
    ''' KeyCode 13 is Enter, so sending {TAB} makes Enter advance focus the way Tab does; "+{TAB}"
    ''' is Shift+Tab, so Escape steps focus back.
    ''' </summary>
    Private Sub stampingremainder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 13 Then
            SendKeys.Send("{TAB}")
        ElseIf e.KeyCode = Keys.Escape Then
            SendKeys.Send("+{TAB}")
        End If
    End Sub
    Private Sub stampingdetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dtpdate.Focus()
            cmbpanchayath.Items.Clear()
            cbolmo.Items.Clear()
            cboquarter.Items.Clear()
            ' The combos are filled before their SelectedIndex is set to 0 below, because setting
            ' index 0 on an empty list throws; the lists are fetched with the date the picker
            ' holds before it is reset to Now.
            Call Loadlmo()
            loadpanchayath()
            loadQuarter()
            ' Clearing these text boxes and resetting the date can each raise a change event that
            ' runs LoadGrid, so the grid may be queried several times during load; setting the
            ' combo indexes to 0 does not, because their handlers ignore index 0.
            txtCustID.Text = ""
            txtname.Text = ""
            dtpdate.Value = Now
            cboquarter.SelectedIndex = 0
            cbolmo.SelectedIndex = 0
            cmbpanchayath.SelectedIndex = 0
            ' Ensures one load even when none of the changes above raised an event, as on a
            ' refresh where both text boxes were already empty.
            LoadGrid()
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the panchayath combo from the first column of st's table, with the prompt at index
    ''' 0 so handlers and LoadGrid can read index 0 as no filter. Null and empty values are skipped
    ''' and duplicates are kept, so a table of N rows yields at most N+1 items.
    ''' </summary>
    Sub loadpanchayath()
        Dim t As New DataTable
        ' ToShortDateString drops the time of day, so only the calendar date reaches the query.
        t = st.loadpanchayath(dtpdate.Value.ToShortDateString)
        cmbpanchayath.Items.Clear()
        cmbpanchayath.Items.Add("Select Panchayath")
        For n = 0 To t.Rows.Count - 1
            If Not IsDBNull(t.Rows(n)(0)) Then
                If t.Rows(n)(0) <> "" Then
                    cmbpanchayath.Items.Add(t.Rows(n)(0))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the quarter combo the same way: prompt at index 0, null and empty first-column values
    ''' skipped, duplicates kept as separate items.
    ''' </summary>
    Sub loadQuarter()
        Dim t As New DataTable
        t = st.loadQuarter(dtpdate.Value.ToShortDateString)
        cboquarter.Items.Clear()
        cboquarter.Items.Add("Select Quarter")
        For n = 0 To t.Rows.Count - 1
            If Not IsDBNull(t.Rows(n)(0)) Then
                If t.Rows(n)(0) <> "" Then
                    cboquarter.Items.Add(t.Rows(n)(0))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the grid with every record st returns for the picker date alone. The other loadreport*
    ''' methods repeat this exact fill and differ only in which st method they call and which filter
    ''' values they pass.
    ''' </summary>
    Sub loadreportbydate()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            ' The grid is cleared before the query runs, so a failed query leaves it empty, or
            ' holding only the rows added before the failure.
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbydate(dtpdate.Value.ToShortDateString)
            For n = 0 To t.Rows.Count - 1
                ' NewRowIndex is read before Add; Add inserts ahead of the grid's new-row
                ' placeholder, so the added row takes index i. This relies on the placeholder
                ' being shown.
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                ' Cell 1 holds a 1-based serial, and source columns 0 to 11 go to cells 2 to 13 in
                ' the order the queries in this class select: company, model, meslno, capacity,
                ' stampdate, name, place, phone, lmo, lmoregion, panchayath, custid.
                ' PrintRemainder and the click handlers read cells 2, 3, 4, 7, 8, 9 and 11 by
                ' these positions.
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Quarter filter only; unlike loadreportbydate, any exception is swallowed with no message.
    ''' </summary>
    Sub loadreportbyquarter()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            ' The quarter text is trimmed but keeps its case, unlike the LMO variants, which
            ' upper-case it.
            t = st.loadreportbyquarter(cboquarter.Text.Trim, dtpdate.Value.ToShortDateString)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Quarter plus exact panchayath text; any exception is swallowed.
    ''' </summary>
    Sub loadreportbyquarter_panchayath()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbyquarter_panchayath(cboquarter.Text.Trim, dtpdate.Value.ToShortDateString, cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Filters by quarter and a name prefix through st.loadreportbyquarter_name; any exception is
    ''' swallowed.
    ''' </summary>
    Sub loadreportbyquarter_quarter()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            ' Appending % turns the text into a LIKE prefix pattern: "ra" becomes "ra%" and
            ' matches every name starting with ra. A % or _ typed by the user also acts as a
            ' wildcard, and an empty box sends "%", which matches every non-null name.
            t = st.loadreportbyquarter_name(cboquarter.Text.Trim, dtpdate.Value.ToShortDateString, txtname.Text.Trim & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Name-prefix filter with the case left as typed. Only IndexOutOfRangeException and
    ''' NullReferenceException are swallowed, so others, such as SqlException, reach the caller.
    ''' </summary>
    Sub loadreportbyname()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbyname(dtpdate.Value.ToShortDateString, txtname.Text.Trim & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' Name prefix plus exact panchayath text; the same two exception types are swallowed.
    ''' </summary>
    Sub loadreportbyname_panchayath()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbyname_panchayath(dtpdate.Value.ToShortDateString, txtname.Text.Trim & "%", cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region filter by prefix: the combo text is upper-cased and given a trailing %, so "abc"
    ''' is sent as "ABC%".
    ''' </summary>
    Sub loadreportbylmo()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region prefix plus upper-cased name prefix.
    ''' </summary>
    Sub loadreportbylmo_name()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_name(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", txtname.Text.Trim.ToUpper & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region prefix, upper-cased name prefix and quarter text as typed.
    ''' </summary>
    Sub loadreportbylmo_name_quarter()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_name_quarter(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", txtname.Text.Trim.ToUpper & "%", cboquarter.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' Quarter, panchayath and name prefix; unlike the other loaders, this one calls the
    ''' four-argument overload declared below in this class rather than st, and swallows any
    ''' exception.
    ''' </summary>
    Sub loadreportbyquarter_panchayath_name()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            ' The short date text is converted implicitly to the overload's Date parameter, and
            ' the name is upper-cased before % is added.
            t = loadreportbyquarter_panchayath_name(cboquarter.Text.Trim, dtpdate.Value.ToShortDateString, cmbpanchayath.Text.Trim, txtname.Text.Trim.ToUpper & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns active records for one quarter and one panchayath whose name matches the given LIKE
    ''' pattern and whose todate falls within the ten-day window.
    ''' </summary>
    Public Function loadreportbyquarter_panchayath_name(ByVal stampquarter As String, ByVal fromdate As Date, ByVal pname As String, ByVal name As String) As DataTable
        Dim dt As New DataTable
        ' In SQL Server, adding 10 to a datetime adds ten days: for 1 March, rows with todate on
        ' or before 11 March qualify, including all earlier ones. status=0 excludes rows that
        ' btncancel_Click has marked with status 1. The select list fixes the column order that
        ' callers copy into cells 2 to 13.
        Dim da As New SqlDataAdapter("select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath,custid from stamping_details where todate<=@FROMDATE+10 and   status=0 and stampquarter=@stampquarter and panchayath=@panchayath  and name like @name", con.sqlcon)
        da.SelectCommand.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = pname
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Looks up addresses in customer_records by exact name and place; PrintRemainder passes both
    ''' lowercased, so a match depends on the columns comparing without regard to case.
    ''' </summary>
    Public Function fetchaddress(ByVal Name As String, ByVal place As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select address from customer_records where name=@name and place=@place", con.sqlcon)
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = Name
        da.SelectCommand.Parameters.Add("@place", SqlDbType.VarChar, 500).Value = place
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' Same ten-day window and status=0 rule as LoadGrid, but without its soldSTATUS condition;
    ''' custid is matched with the LIKE pattern the caller builds.
    ''' </summary>
    Public Function LoadByCustID(ByVal fromdate As Date, ByVal CustID As String) As DataTable
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath,custid from stamping_details where todate<=@FROMDATE+10 and   status=0 and custid like @name and custID IS NOT NULL", con.sqlcon)
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = CustID
        If con.sqlcon.State = ConnectionState.Closed Then con.sqlcon.Open()
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function
    ''' <summary>
    ''' LMO region prefix, upper-cased name prefix and exact panchayath text.
    ''' </summary>
    Sub loadreportbylmo_name_panch()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_name_panch(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", txtname.Text.Trim.ToUpper & "%", cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' Customer ID search through LoadByCustID: the typed ID is upper-cased before % is added, so
    ''' "ab" is sent as "AB%".
    ''' </summary>
    Sub LoadGridByCustID()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = LoadByCustID(dtpdate.Value.ToShortDateString, txtCustID.Text.Trim.ToUpper & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region prefix plus exact panchayath text.
    ''' </summary>
    Sub loadreportbylmo_panchayath()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_panchayath(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region prefix plus quarter text, which this variant upper-cases.
    ''' </summary>
    Sub loadreportbylmo_quarter()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_quarter(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", cboquarter.Text.Trim.ToUpper)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' LMO region prefix, upper-cased quarter and exact panchayath text.
    ''' </summary>
    Sub loadreportbylmo_quarter_lmo_panchayath()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_quarter_lmo_panchayath(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", cboquarter.Text.Trim.ToUpper, cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' All four filters at once: LMO region prefix, upper-cased quarter, panchayath and upper-cased
    ''' name prefix.
    ''' </summary>
    Sub loadreportbylmo_quarter_lmo_panchayath_name()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbylmoregion_quarter_lmo_panchayath_name(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper & "%", cboquarter.Text.Trim.ToUpper, cmbpanchayath.Text.Trim, txtname.Text.Trim.ToUpper & "%")
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As System.IndexOutOfRangeException
        Catch ex As System.NullReferenceException
        End Try
    End Sub
    ''' <summary>
    ''' Fills the LMO combo with the prompt at index 0. Comparing Nothing with "" counts as equal in
    ''' Visual Basic, so null entries are skipped as well as empty ones.
    ''' </summary>
    Sub Loadlmo()
        cbolmo.Items.Clear()
        cbolmo.Items.Add("Select a LMO")
        Dim t As New ArrayList
        t = st.Loadlmo
        For n = 0 To t.Count - 1
            If t(n) <> "" Then
                cbolmo.Items.Add(t(n))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the whole load sequence again, which resets every filter and sets the date to now; a
    ''' SqlException is swallowed here.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            stampingdetails_Load(sender, e)
        Catch ex As SqlException

        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is the prompt. Picking it again does not by itself reload the grid.
    ''' </summary>
    Private Sub cbolmo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbolmo.SelectedIndexChanged
        If cbolmo.SelectedIndex <> 0 Then
            Call btnsearch_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the LMO combo: any real quarter selection reruns the search, and the prompt
    ''' does not.
    ''' </summary>
    Private Sub cboquarter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboquarter.SelectedIndexChanged
        If cboquarter.SelectedIndex <> 0 Then
            Call btnsearch_Click(sender, e)
        End If
    End Sub

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Call PrintRemainder()
    End Sub
    ''' <summary>
    ''' Rebuilds the print table from the visible grid rows and opens the reminder report in the
    ''' viewer form. A SqlException while filling the table is reported and the report is not
    ''' opened.
    ''' </summary>
    Private Function PrintRemainder()
        Try
            ' Empties the print table first, so the report shows only the rows copied below and
            ' none left from an earlier print.
            Dim cmd As New SqlCommand("truncate table restampingremainder_print", con.dupcon)
            Dim i1 As Integer = cmd.ExecuteNonQuery
            ' ExecuteNonQuery returns -1 for statements other than INSERT, UPDATE and DELETE, so
            ' -1 is what a completed TRUNCATE reports. Any other value skips the copy, but the
            ' report below is still built.
            If i1 = -1 Then
                ' Each grid row becomes one print-table row; the address is looked up per row.
                For n = 0 To dgv.Rows.Count - 1
                    Dim addres As String
                    Dim sl As Integer
                    Try
                        Dim dtview As New DataTable

                        ' The lookup uses the row's name (cell 7) and place (cell 8), trimmed and
                        ' lowercased. Only the first matching address is used; with no match the
                        ' address becomes "Nil".
                        dtview = fetchaddress(dgv.Rows(n).Cells(7).Value.ToString.ToLower.Trim, dgv.Rows(n).Cells(8).Value.ToString.ToLower.Trim)
                        If dtview.Rows.Count <> 0 Then
                            addres = dtview.Rows(0)(0).ToString.ToLower.Trim
                        Else
                            addres = "Nil"
                        End If
                        ' The primary insert stores name, place, LMO region (cell 11), company,
                        ' model and serial trimmed and lowercased.
                        Dim cmd1 As New SqlCommand("INSERT INTO restampingremainder_print(name,place,address,phone,company,model,meslno,lmocircle)values(@name,@place,@address,@phone,@company,@model,@meslno,@lmocircle)", con.sqlcon)
                        cmd1.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(7).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@lmocircle", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(11).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@place", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(8).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 1000).Value = addres

                        ' Phone is copied without trimming or case change.
                        cmd1.Parameters.Add("@phone", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(9).Value.ToString
                        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(2).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(3).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(4).Value.ToString.Trim.ToLower
                        sl = cmd1.ExecuteNonQuery
                    Catch ex As Exception
                        Dim cmd1 As New SqlCommand("INSERT INTO restampingremainder_print(name,place,phone,company,model,meslno,lmocircle,address)values(@name,@place,@phone,@company,@model,@meslno,@lmocircle,@address)", con.sqlcon)
                        cmd1.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(7).Value.ToString
                        cmd1.Parameters.Add("@place", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(8).Value.ToString
                        cmd1.Parameters.Add("@lmocircle", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(11).Value.ToString
                        cmd1.Parameters.Add("@phone", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(9).Value.ToString
                        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(2).Value.ToString
                        cmd1.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(3).Value.ToString
                        cmd1.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = dgv.Rows(n).Cells(4).Value.ToString
                        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 1000).Value = addres
                        sl = cmd1.ExecuteNonQuery
                    End Try
                Next
            End If
        Catch ex As SqlException
            MsgBox(ex.Message)
            Exit Function
        End Try

        Dim crp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim da As New SqlDataAdapter
        Dim query As String
        ' Reads the whole print table back, so the report reflects exactly the rows inserted
        ' above.
        query = "select * from restampingremainder_print"
        da = New SqlDataAdapter(query, con.sqlcon)
        dt = New DataTable
        da.Fill(dt)
        ' restampingremainder is a report class; its first table is bound to the DataTable, and
        ' puraccntprint's viewer displays the result.
        crp = New restampingremainder

        crp.Database.Tables(0).SetDataSource(dt)
        puraccntprint.CrystalReportViewer1.ReportSource = crp
        puraccntprint.CrystalReportViewer1.RefreshReport()
        puraccntprint.Show()

    End Function
    ''' <summary>
    ''' Sends the current contents of the print table straight to the printer without a preview;
    ''' this method does not refill the table, and any exception is swallowed. The local con shadows
    ''' the field.
    ''' </summary>
    Sub print()
        Try
            Dim con As New connectionclass
            Dim crp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim da As New SqlDataAdapter
            Dim query As String
            query = "select * from restampingremainder_print"
            da = New SqlDataAdapter(query, con.sqlcon)
            dt = New DataTable
            da.Fill(dt)
            crp = New restampingremainder
            crp.Database.Tables(0).SetDataSource(dt)
            ' Prints one uncollated copy, from page 1 to the page number given by crp.Rows.Count.
            crp.PrintToPrinter(1, False, 1, crp.Rows.Count)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Try
            ' The machine ID is captured before any update, because LoadGrid may rebuild the grid
            ' after the first update and change which row is current, while the second update must
            ' still target the row that was clicked.
            Dim mac_id As String = dgv.CurrentRow.Cells("colMachineID").Value
            dgv.CurrentRow.Selected = True
            ' The empty check looks at the first grid row, not the current one. With no rows or no
            ' current row, an exception is raised and the final catch ends the method silently.
            If dgv.Rows(0).Cells(2).Value = "" Then
                MsgBox("There is no record to cancel", MsgBoxStyle.Information)
            Else
                ' Answering No skips only the stamping_details update; the customer-records
                ' question is still asked.
                If MsgBox("Once you delete it will not be get back!" & vbNewLine & "Do you want to delete from stamping details?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Else
                    ' Marks every active row with the same company, model and serial as removed;
                    ' LoadGrid's status=0 condition then leaves it out of the list.
                    Dim cmd As New SqlCommand("update stamping_details set status=1,removestatus=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
                    cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(2).Value
                    cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(3).Value
                    cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(4).Value
                    Dim i As Integer = cmd.ExecuteNonQuery
                    ' The grid is reloaded only when exactly one row changed; if two records
                    ' shared these keys, both are updated but the grid is not refreshed here.
                    If i = 1 Then
                        LoadGrid()

                    End If
                End If
                Try
                    ' A separate confirmation, with its own catch that reports any failure, sets
                    ' status=1 on the active customer_records row for the captured machine ID.
                    If MsgBox("Do you want to delete from Customer Records details?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Else
                        Dim cmd1 As New SqlCommand("update customer_records set status=1 where status=0 and machine_id=@machine_id", con.sqlcon)
                        cmd1.Parameters.Add("@machine_id", SqlDbType.VarChar, 500).Value = mac_id
                        Dim i1 As Integer = cmd1.ExecuteNonQuery
                        ' As above, the reload happens only when exactly one customer row was
                        ' updated.
                        If i1 = 1 Then
                            LoadGrid()

                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Catch ex As SqlException
            MsgBox(ex.Message)
        Catch ex As InvalidOperationException
            MsgBox(ex.Message)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbpanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpanchayath.SelectedIndexChanged
        If cmbpanchayath.SelectedIndex <> 0 Then
            Call btnsearch_Click(sender, e)
        End If
    End Sub
    Sub loadreportbypanchayath()
        Try
            Dim t As New DataTable
            Dim t1 As New DataTable
            t.Rows.Clear()
            dgv.Rows.Clear()
            Dim i As Integer
            t = st.loadreportbypanchayath(dtpdate.Value.ToShortDateString, cmbpanchayath.Text.Trim)
            For n = 0 To t.Rows.Count - 1
                i = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(i).Cells(1).Value = i + 1
                dgv.Rows(i).Cells(2).Value = t.Rows(n)(0)
                dgv.Rows(i).Cells(3).Value = t.Rows(n)(1)
                dgv.Rows(i).Cells(4).Value = t.Rows(n)(2)
                dgv.Rows(i).Cells(5).Value = t.Rows(n)(3)
                dgv.Rows(i).Cells(6).Value = t.Rows(n)(4)
                dgv.Rows(i).Cells(7).Value = t.Rows(n)(5)
                dgv.Rows(i).Cells(8).Value = t.Rows(n)(6)
                dgv.Rows(i).Cells(9).Value = t.Rows(n)(7)
                dgv.Rows(i).Cells(10).Value = t.Rows(n)(8)
                dgv.Rows(i).Cells(11).Value = t.Rows(n)(9)
                dgv.Rows(i).Cells(12).Value = t.Rows(n)(10)
                dgv.Rows(i).Cells(13).Value = t.Rows(n)(11)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches clicks on the grid's button columns by column name, and separately on column
    ''' index 16, to open a form for the current row or to remove it.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If Me.dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
                ' Nothing compared with "" counts as equal here, so an empty or null button cell
                ' does nothing.
                If Me.dgv.CurrentRow.Cells("btnselect").Value = "" Then
                    Exit Sub
                Else
                    ' Opens the request form as an MDI child of master1 at the top-left corner,
                    ' prefilled with this row's company, model and serial.
                    RvStampingRequest.MdiParent = master1
                    RvStampingRequest.Show()
                    RvStampingRequest.Location = New Point(0, 0)
                    RvStampingRequest.cboCompany.Text = dgv.CurrentRow.Cells(2).Value
                    RvStampingRequest.cboModel.Text = dgv.CurrentRow.Cells(3).Value
                    RvStampingRequest.cbomeSlno.Text = dgv.CurrentRow.Cells(4).Value
                    ' Minimum, maximum and sensitivity are looked up by company and model from
                    ' cells 2 and 3.
                    RvStampingRequest.lblmin.Text = se.Fetchminvalue(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                    RvStampingRequest.lblmax.Text = se.Fetchmaxvalue(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                    RvStampingRequest.lblsensitive.Text = se.Fetchsensitivity(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                    RvStampingRequest.cbopanchayath.Text = Convert.ToString(dgv.CurrentRow.Cells("colpanchayath").Value)
                    RvStampingRequest.txtlmo.Text = Convert.ToString(dgv.CurrentRow.Cells("collmo").Value)
                    RvStampingRequest.txtCircle.Text = Convert.ToString(dgv.CurrentRow.Cells("colcircle").Value)
                    Dim dt1 As New DataTable
                    ' The fee is the first cell of the charge table for this company and model,
                    ' rounded to two decimals; a null cell leaves the fee box unchanged.
                    dt1 = stamp.fetchstampcharge(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                    If Not IsDBNull(dt1.Rows(0)(0)) Then
                        RvStampingRequest.txtFees.Text = Math.Round(dt1.Rows(0)(0), 2)
                    End If
                    ' IIf evaluates both branches, which is harmless here because reading the cell
                    ' has no side effects; a null customer ID shows as empty text.
                    RvStampingRequest.lblCustID.Text = IIf(IsDBNull(dgv.CurrentRow.Cells("colCustID").Value), "", dgv.CurrentRow.Cells("colCustID").Value)
                    RvStampingRequest.txtCollectAmt.Focus()
                    ' This form is hidden rather than closed; its Activated handler reloads the
                    ' grid when it is shown again.
                    Me.Hide()
                End If
            ElseIf Me.dgv.Columns(e.ColumnIndex).Name = "colbtnStamped" Then
                If dgv.CurrentRow.Cells(2).Value = "" Then
                Else
                    Ovstamping.Show()
                    Ovstamping.btnRemove.Visible = True
                    Ovstamping.dgv1.Visible = False
                    Ovstamping.txtCompany.Text = dgv.CurrentRow.Cells(2).Value
                    Ovstamping.txtModel.Text = dgv.CurrentRow.Cells(3).Value
                    Ovstamping.txtMeslno.Text = dgv.CurrentRow.Cells(4).Value
                    Ovstamping.name1 = dgv.CurrentRow.Cells(7).Value
                    Ovstamping.place = dgv.CurrentRow.Cells(8).Value
                    Ovstamping.phone = dgv.CurrentRow.Cells(9).Value
                    Ovstamping.txtStampCharge.ReadOnly = False
                    Ovstamping.cbopanchayath.Enabled = True
                    Ovstamping.cbopanchayath.DropDownStyle = ComboBoxStyle.DropDown
                    ' FindStringExact returns -1 when the panchayath text is not in the list, and
                    ' setting SelectedIndex to -1 leaves nothing selected.
                    Ovstamping.cbopanchayath.SelectedIndex = Ovstamping.cbopanchayath.FindStringExact(dgv.CurrentRow.Cells("colpanchayath").Value)
                    Ovstamping.lblno.Text = 1
                    Ovstamping.IsDirectStamping = "YES"
                    Ovstamping.directstamping_from = "reminder"
                    ' Machine ID, customer name, place and phone are passed on from this row,
                    ' along with the string flags set above.
                    Ovstamping.txtMachineID.Text = dgv.CurrentRow.Cells("colMachineID").Value

                    Dim dt1 As New DataTable
                    dt1 = stamp.fetchstampcharge(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                    If Not IsDBNull(dt1.Rows(0)(0)) Then
                        Ovstamping.txtStampCharge.Text = Math.Round(dt1.Rows(0)(0), 2)
                    End If
                End If
            End If
            ' LoadGrid writes "RemoveCustomer" into cell 16 of every row, so a click in column 16
            ' runs the cancel flow for the current row. This check runs whether or not either
            ' named column matched.
            If e.ColumnIndex = 16 Then
                Call btncancel_Click(sender, e)
            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the custid of the first customer_records row whose name matches CustName and whose
    ''' place column matches the value passed as Address, querying through dupcon and closing it
    ''' afterwards.
    ''' </summary>
    Private Function LoadCustID(ByVal CustName As String, ByVal Address As String) As String
        Dim dt As New DataTable
        If con.sqlcon.State = ConnectionState.Closed Then
            con.dupcon.Open()
        End If
        Dim da As New SqlDataAdapter("select custid from customer_records where name=@custname and place=@Address", con.dupcon)
        da.SelectCommand.Parameters.Add("@custname", SqlDbType.VarChar, 500).Value = CustName
        da.SelectCommand.Parameters.Add("@Address", SqlDbType.VarChar, 500).Value = Address
        da.Fill(dt)
        ' When the first custid is null, no value is assigned and the function returns Nothing; an
        ' empty result throws at the row access.
        If Not IsDBNull(dt.Rows(0)(0)) Then
            LoadCustID = dt.Rows(0)(0)
        End If
        con.dupcon.Close()
    End Function

    ''' <summary>
    ''' A customer ID search resets the LMO, quarter and panchayath filters to their prompts, which
    ''' does not trigger a search, then reloads once; the name filter and date still apply.
    ''' </summary>
    Private Sub txtCustID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustID.TextChanged
        cbolmo.SelectedIndex = 0
        cboquarter.SelectedIndex = 0
        cmbpanchayath.SelectedIndex = 0
        LoadGrid()
    End Sub
    ''' <summary>
    ''' Builds and runs the one query behind every search. The base condition keeps sold, active
    ''' records whose todate is at most ten days after the picker date, and one AND condition is
    ''' appended for each filter that is set.
    ''' </summary>
    Function LoadGrid()
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim i As Integer
        Dim sql As String = "select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath,custID,machine_iD from stamping_details where todate<=@fromdate+10 and  soldSTATUS=1 and status=0"
        Dim wher As String
        ' wher starts as Nothing, which Visual Basic concatenates as an empty string. For example,
        ' a name of "ab" plus a panchayath selection gives " and name like @name  and
        ' panchayath=@panchayath ".
        If txtname.Text.Trim <> "" Then
            wher = " and name like @name "
        End If
        If cbolmo.SelectedIndex <> 0 Then
            ' The LMO region is compared exactly here, not by upper-cased prefix as in the
            ' loadreportbylmo* methods.
            wher &= " and lmoregion=@lmo "
        End If
        If cboquarter.SelectedIndex <> 0 Then
            wher &= " and stampquarter=@stampquarter "
        End If
        If cmbpanchayath.SelectedIndex <> 0 Then
            wher &= " and panchayath=@panchayath "
        End If
        If txtCustID.Text.Trim <> "" Then
            wher &= " and custid like @custid "
        End If
        ' "order by 1" sorts by the first selected column, company.
        da = New SqlDataAdapter(sql & wher & " order by 1", con.sqlcon)
        ' The short date text goes into a DateTime parameter, so the window starts from midnight
        ' of the chosen day: for 5 March, rows with todate up to 15 March qualify.
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = dtpdate.Value.ToShortDateString
        ' All six parameters are always added, even those the SQL does not reference; SQL Server
        ' accepts parameters that the text never uses.
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = txtname.Text.Trim & "%"
        da.SelectCommand.Parameters.Add("@lmo", SqlDbType.VarChar, 500).Value = cbolmo.Text.Trim
        da.SelectCommand.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = cboquarter.Text.Trim
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = cmbpanchayath.Text.Trim
        da.SelectCommand.Parameters.Add("@custid", SqlDbType.VarChar, 500).Value = txtCustID.Text.Trim & "%"
        ' Fill opens and closes sqlcon itself when it is closed. There is no catch here, so a
        ' failure reaches the caller before the grid is cleared, and the previous rows stay
        ' visible.
        da.Fill(dt)
        dgv.Rows.Clear()
        Dim k As Integer = 0
        For i = 0 To dt.Rows.Count - 1
            dgv.Rows.Add()
            ' k always equals i; each result row goes into the grid row with the same index.
            k = i
            dgv.Rows(i).Cells(1).Value = i + 1
            dgv.Rows(i).Cells(2).Value = dt.Rows(k)(0)
            dgv.Rows(i).Cells(3).Value = dt.Rows(k)(1)
            dgv.Rows(i).Cells(4).Value = dt.Rows(k)(2)
            dgv.Rows(i).Cells(5).Value = dt.Rows(k)(3)
            dgv.Rows(i).Cells(6).Value = dt.Rows(k)(4)
            dgv.Rows(i).Cells(7).Value = dt.Rows(k)(5)
            dgv.Rows(i).Cells(8).Value = dt.Rows(k)(6)
            dgv.Rows(i).Cells(9).Value = dt.Rows(k)(7)
            dgv.Rows(i).Cells(10).Value = dt.Rows(k)(8)
            dgv.Rows(i).Cells(11).Value = dt.Rows(k)(9)
            dgv.Rows(i).Cells(12).Value = dt.Rows(k)(10)
            dgv.Rows(i).Cells(13).Value = dt.Rows(k)(11)
            ' This query selects a thirteenth column, machine_iD, which goes to cell 14.
            dgv.Rows(i).Cells(14).Value = dt.Rows(k)(12)
            ' The text in cell 16 acts as the trigger for the remove action in
            ' dgv_CellContentClick.
            dgv.Rows(i).Cells(16).Value = "RemoveCustomer"
        Next
    End Function

    ''' <summary>
    ''' Every date change reloads the grid, including the change made during load.
    ''' </summary>
    Private Sub dtpdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpdate.ValueChanged
        Call btnsearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each keystroke in the name box reruns the query with the new prefix.
    ''' </summary>
    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtname.TextChanged
        Call btnsearch_Click(sender, e)
    End Sub



    ''' <summary>
    ''' All search triggers end here, and LoadGrid reads every filter control afresh.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        LoadGrid()
    End Sub

End Class
