' Shows stamping records in a grid and lets the user narrow them by four filters: a name text box
' and combos for LMO, quarter and panchayath. btnsearch_Click checks which filters still hold
' their placeholder text and picks one of sixteen loader methods. Each loader clears dgv, fetches
' a DataTable and copies its first eleven columns into cells 2 to 12, writing a 1-based serial
' number into cell 1. Printing empties restampingremainder_print, copies the visible rows into it
' and prints a Crystal report bound to that table. Cancelling marks the current record's status as
' 1, and the grid's buttons open other forms filled from the clicked row. A SqlException caught in
' a handler closes this form and shows login.
Imports System.Data.SqlClient

Public Class stamping_removelist
    Dim st As New stampingremainderclass
    ''' <summary>
    ''' Shared connection used by the print, cancel and local query code. Each command opens it only
    ''' when it is Closed and closes it afterwards, so a connection left open by an earlier step is
    ''' reused rather than opened twice.
    ''' </summary>
    Dim con As New connectionclass
    Public rptpath As String
    ''' <summary>
    ''' Public field that print() replaces with the rows read back for the report. Every loader
    ''' declares its own local dt, which shadows this field, so filling the grid never touches it.
    ''' </summary>
    Public dt As New DataTable
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    ''' <summary>
    ''' Used only by the cell-click handler, to look up the stamp charge for a company and model.
    ''' </summary>
    Dim stamp As New stampingclass
    Dim se As New machinesalesentryclass

    ''' <summary>
    ''' Adds the panchayath placeholder before anything else, so cmbpanchayath has an item at index
    ''' 0 when SelectedIndex is set. Each SelectedIndex assignment in this handler and in Loadlmo
    ''' can raise the matching SelectedIndexChanged handler, which reruns btnsearch_Click. The grid
    ''' can therefore be rebuilt several times before Load finishes.
    ''' </summary>
    Private Sub stampingdetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbpanchayath.Items.Add("Select Panchayath")
        cmbpanchayath.SelectedIndex = 0
        Try
            Call Loadlmo()
            ' btnsearch_Click treats the quarter filter as unset only when the combo text equals
            ' "Select a Quarter" exactly, so the item at index 0 has to carry that text.
            cboquarter.SelectedIndex = 0
            ' loadreportbydate catches every exception itself and handles a SqlException by
            ' returning to login, so a SqlException raised inside it never reaches the Catch below.
            Call loadreportbydate()
            ' Runs after the grid load and uses dtpdate's current value, so the panchayath list
            ' matches the date shown when the form opens. A SqlException thrown here does reach
            ' the Catch below.
            Call loadpanchayath()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cmbpanchayath from the first column of the rows returned for dtpdate's date. The
    ''' placeholder is added again first so it stays at index 0, where btnsearch_Click looks for it.
    ''' An empty result leaves only the placeholder. Items.Clear also drops any current selection,
    ''' and this method does not choose a new one.
    ''' </summary>
    Sub loadpanchayath()
        Dim dtpanch As New DataTable
        Dim i As Integer
        ' The date is passed as a culture-formatted short date string, so any time of day on the
        ' picker is dropped before the lookup.
        dtpanch = st.loadpanchayath(dtpdate.Value.ToShortDateString)
        cmbpanchayath.Items.Clear()
        cmbpanchayath.Items.Add("Select Panchayath")
        For i = 0 To dtpanch.Rows.Count - 1
            cmbpanchayath.Items.Add(dtpanch.Rows(i).Item(0))

        Next
    End Sub

    ''' <summary>
    ''' Loads the grid when no filter is set. st.loadreport1 takes no arguments, so dtpdate's value
    ''' is not passed in here. A SqlException sends the user back to login. Any other exception is
    ''' swallowed, leaving whatever rows were added before the failure.
    ''' </summary>
    Sub loadreportbydate()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            ' Clearing first makes each search replace the grid instead of appending to it. The
            ' grid is cleared even when the query that follows then fails, so a failed search
            ' shows an empty or partial grid.
            dgv.Rows.Clear()
            dt = st.loadreport1()
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                ' The index is read before Rows.Add because the grid keeps a trailing new-row. Add
                ' inserts above that row, so the added row takes the index the new-row held.
                ' Example: on an empty grid the new-row is at 0, the data row is added at 0, the
                ' new-row moves to 1, and cell 1 gets serial 1.
                row = dgv.NewRowIndex
                dgv.Rows.Add()


                ' Cell 0 is never written. Result columns 0 to 10 map to cells 2 to 12, so the
                ' query must return at least eleven columns; with fewer, Item throws
                ' IndexOutOfRangeException. The print, cancel and cell-click code read company,
                ' model and meslno from cells 2 to 4 and name, place and phone from cells 7 to 9,
                ' so every loader's query must keep that column order.
                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next

        Catch ex As SqlException
            Me.Close()
            login.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Quarter-only filter. The quarter text is trimmed and uppercased and passed as an exact
    ''' value, with no wildcard. Every exception is swallowed here, including SqlException, so a
    ''' database failure on this path does not send the user to login.
    ''' </summary>
    Sub loadreportbyquarter()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' The first argument is a column name, and the second is the value that loadreport2
            ' compares against it.
            dt = st.loadreport2("stampquarter", cboquarter.Text.Trim.ToUpper)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Quarter plus panchayath filter through loadreport3, which takes two column-and-value pairs.
    ''' The quarter text here is trimmed but not uppercased, unlike loadreportbyquarter and
    ''' loadreportbylmo_quarter.
    ''' </summary>
    Sub loadreportbyquarter_panchayath()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport3("stampquarter", cboquarter.Text.Trim, "panchayath", cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this filters on quarter and on name. It runs when the name and quarter are
    ''' set and the LMO and panchayath are at their placeholders.
    ''' </summary>
    Sub loadreportbyquarter_quarter()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' The trailing "%" turns the typed text into a prefix pattern, the same way the local
            ' query's "name like @name" uses it. Example: "ra" becomes "ra%" and matches any name
            ' that starts with "ra".
            dt = st.loadreport3("stampquarter", cboquarter.Text.Trim, "name", txtname.Text.Trim + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Name-only filter, with the name trimmed but not uppercased. Only IndexOutOfRangeException
    ''' and NullReferenceException are caught. A SqlException passes up through btnsearch_Click, and
    ''' none of the handlers that call btnsearch_Click catch it.
    ''' </summary>
    Sub loadreportbyname()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport2("name", txtname.Text.Trim + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException

        Catch ex As NullReferenceException

        End Try
    End Sub

    ''' <summary>
    ''' Name prefix plus exact panchayath. Only IndexOutOfRangeException and NullReferenceException
    ''' are caught here, the same as in loadreportbyname.
    ''' </summary>
    Sub loadreportbyname_panchayath()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport3("name", txtname.Text.Trim + "%", "panchayath", cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException

        Catch ex As NullReferenceException

        End Try
    End Sub

    ''' <summary>
    ''' LMO-only filter. The LMO text is uppercased and given a trailing "%", so it acts as a prefix
    ''' pattern rather than an exact match.
    ''' </summary>
    Sub loadreportbylmo()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport2("lmo", cbolmo.Text.Trim.ToUpper + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' LMO and name are both uppercased prefix patterns, combined through loadreport3.
    ''' </summary>
    Sub loadreportbylmo_name()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport3("lmo", cbolmo.Text.Trim.ToUpper + "%", "name", txtname.Text.Trim.ToUpper + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' Name, LMO and quarter filter. Unlike the loadreport2 and loadreport3 calls, this specialised
    ''' lookup also receives dtpdate's date as its first argument.
    ''' </summary>
    Sub loadreportbylmo_name_quarter()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' The argument order is date, LMO pattern, name pattern, quarter. The quarter is
            ' trimmed but not uppercased.
            dt = st.loadreportbylmoregion_name_quarter(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper + "%", txtname.Text.Trim.ToUpper + "%", cboquarter.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' Quarter, panchayath and name filter. It calls the local Function of the same name below,
    ''' which VB resolves as a separate overload because it takes four arguments.
    ''' </summary>
    Sub loadreportbyquarter_panchayath_name()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' The short date string is converted back to Date when it is passed to the Function's
            ' Date parameter, using the current culture. The time of day is therefore already
            ' gone.
            dt = loadreportbyquarter_panchayath_name(cboquarter.Text.Trim, dtpdate.Value.ToShortDateString, cmbpanchayath.Text.Trim, txtname.Text.Trim.ToUpper + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selects the eleven columns in the order the grid expects: company, model, meslno, capacity,
    ''' stampdate, name, place, phone, lmo, lmoregion and panchayath. This puts lmoregion in cell
    ''' 11, the cell btnprint_Click saves as lmocircle. Only rows with status 0 are returned, which
    ''' is the status btncancel_Click changes to 1.
    ''' </summary>
    Function loadreportbyquarter_panchayath_name(ByVal stampquarter As String, ByVal fromdate As Date, ByVal pname As String, ByVal name As String) As DataTable
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        ' SQL Server adds an integer to a datetime as a number of days, so todate<=@FROMDATE+10
        ' keeps records whose todate falls up to ten days after the chosen date, as well as all
        ' earlier ones. Example: with day X chosen, a todate 7 days after X qualifies and one 12
        ' days after X does not.
        da = New SqlDataAdapter("select company,model,meslno,capacity,stampdate,name,PLACE,PHONE,lmo,lmoregion,panchayath from stamping_details where todate<=@FROMDATE+10 and   status=0 and stampquarter=@stampquarter and panchayath=@panchayath  and name like @name", con.sqlcon)
        da.SelectCommand.Parameters.Add("@stampquarter", SqlDbType.VarChar, 500).Value = stampquarter
        da.SelectCommand.Parameters.Add("@fromdate", SqlDbType.DateTime, 100).Value = fromdate
        da.SelectCommand.Parameters.Add("@panchayath", SqlDbType.VarChar, 500).Value = pname
        da.SelectCommand.Parameters.Add("@name", SqlDbType.VarChar, 500).Value = name
        ' Fill leaves an already-open connection open. Opening here and closing after Fill
        ' therefore keeps the shared connection closed between calls.
        If con.sqlcon.State = ConnectionState.Closed Then
            con.sqlcon.Open()
        End If
        da.Fill(dt)
        con.sqlcon.Close()
        Return dt
    End Function

    ''' <summary>
    ''' Name, LMO and panchayath filter through a specialised lookup that also takes dtpdate's date.
    ''' The argument order is date, LMO pattern, name pattern, panchayath.
    ''' </summary>
    Sub loadreportbylmo_name_panch()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreportbylmoregion_name_panch(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper + "%", txtname.Text.Trim.ToUpper + "%", cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' LMO prefix plus exact panchayath, through loadreport3.
    ''' </summary>
    Sub loadreportbylmo_panchayath()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport3("lmo", cbolmo.Text.Trim.ToUpper + "%", "panchayath", cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' LMO prefix plus quarter. Here the quarter is uppercased before it is passed.
    ''' </summary>
    Sub loadreportbylmo_quarter()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport3("lmo", cbolmo.Text.Trim.ToUpper + "%", "stampquarter", cboquarter.Text.Trim.ToUpper)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' LMO, quarter and panchayath filter through a specialised lookup that also takes dtpdate's
    ''' date. The quarter is uppercased; the panchayath is passed as an exact trimmed value.
    ''' </summary>
    Sub loadreportbylmo_quarter_lmo_panchayath()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreportbylmoregion_quarter_lmo_panchayath(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper + "%", cboquarter.Text.Trim.ToUpper, cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' All four filters set. This is btnsearch_Click's Else branch. The name and LMO become
    ''' uppercased prefix patterns, the quarter is uppercased, and the panchayath stays exact.
    ''' </summary>
    Sub loadreportbylmo_quarter_lmo_panchayath_name()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreportbylmoregion_quarter_lmo_panchayath_name(dtpdate.Value.ToShortDateString, cbolmo.Text.Trim.ToUpper + "%", cboquarter.Text.Trim.ToUpper, cmbpanchayath.Text.Trim, txtname.Text.Trim.ToUpper + "%")
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As IndexOutOfRangeException
        Catch ex As NullReferenceException
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cbolmo with the "Select a LMO" placeholder at index 0, which btnsearch_Click
    ''' compares against, followed by the values from st.Loadlmo.
    ''' </summary>
    Sub Loadlmo()
        cbolmo.Items.Clear()
        cbolmo.Items.Add("Select a LMO")
        Dim al As New ArrayList
        al = st.Loadlmo
        For i As Integer = 0 To al.Count - 1
            cbolmo.Items.Add(al.Item(i))
        Next
        ' Setting SelectedIndex raises cbolmo_SelectedIndexChanged, and that handler runs a full
        ' search. This Try therefore also swallows any exception escaping that search, as well as
        ' the case where the list could not take index 0.
        Try
            cbolmo.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the whole Load sequence: it reloads the LMO list, resets the quarter, reloads the
    ''' grid for the date and rebuilds the panchayath list. Load already handles its own
    ''' SqlException, so this Catch is a second guard.
    ''' </summary>
    Private Sub btnrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrefresh.Click
        Try
            Call stampingdetails_Load(sender, e)
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Every keystroke reruns the search, so each character typed costs a database round trip and a
    ''' full grid rebuild.
    ''' </summary>
    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtname.TextChanged
        Call btnsearch_Click(sender, e)
    End Sub

    Private Sub cbolmo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbolmo.SelectedIndexChanged
        Call btnsearch_Click(sender, e)
    End Sub

    Private Sub cboquarter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboquarter.SelectedIndexChanged
        Call btnsearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the print table from the grid and then prints it. The TRUNCATE runs first so that
    ''' the report shows only the rows currently in the grid.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            Dim cmd As New SqlCommand("truncate table restampingremainder_print", con.sqlcon)
            If con.sqlcon.State = ConnectionState.Closed Then
                con.sqlcon.Open()
            End If
            Dim retvalue As Integer
            retvalue = cmd.ExecuteNonQuery
            con.sqlcon.Close()
            ' ExecuteNonQuery returns -1 for statements other than INSERT, UPDATE and DELETE, so
            ' -1 here means the TRUNCATE ran. The row copy happens only in that case.
            If retvalue = -1 Then

                ' Stops at Count - 2 so that the grid's trailing new-row, which holds no data, is
                ' not copied.
                For i As Integer = 0 To dgv.Rows.Count - 2
                    Try
                        Dim cmd1 As New SqlCommand("INSERT INTO restampingremainder_print(name,place,address,phone,company,model,meslno,lmocircle)values(@name,@place,@address,@phone,@company,@model,@meslno,@lmocircle)", con.sqlcon)
                        ' The first attempt trims and lowercases each text value, except phone.
                        ' Place (cell 8) is written to both place and address, and cell 11 is
                        ' saved as lmocircle.
                        cmd1.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(7).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@lmocircle", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(11).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@place", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(8).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@address", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(8).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@phone", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(9).Value.ToString
                        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(2).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(3).Value.ToString.Trim.ToLower
                        cmd1.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(4).Value.ToString.Trim.ToLower
                        If con.sqlcon.State = ConnectionState.Closed Then
                            con.sqlcon.Open()
                        End If
                        Dim retvalue1 As Integer
                        retvalue1 = cmd1.ExecuteNonQuery
                        con.sqlcon.Close()
                    Catch ex As Exception
                        Dim cmd1 As New SqlCommand("INSERT INTO restampingremainder_print(name,place,phone,company,model,meslno,lmocircle)values(@name,@place,@phone,@company,@model,@meslno,@lmocircle)", con.sqlcon)
                        cmd1.Parameters.Add("@name", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(7).Value.ToString
                        cmd1.Parameters.Add("@place", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(8).Value.ToString
                        cmd1.Parameters.Add("@lmocircle", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(11).Value.ToString
                        cmd1.Parameters.Add("@phone", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(9).Value.ToString
                        cmd1.Parameters.Add("@company", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(2).Value.ToString
                        cmd1.Parameters.Add("@model", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(3).Value.ToString
                        cmd1.Parameters.Add("@meslno", SqlDbType.VarChar, 100).Value = dgv.Rows(i).Cells(4).Value.ToString
                        If con.sqlcon.State = ConnectionState.Closed Then
                            con.sqlcon.Open()
                        End If
                        Dim retvalue1 As Integer
                        retvalue1 = cmd1.ExecuteNonQuery
                        con.sqlcon.Close()

                    End Try

                Next
            End If
            ' print() runs whether or not the truncate returned -1, so the report shows whatever
            ' the print table holds at that point.
            Call print()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the print table back through a new connectionclass instance, not the shared
    ''' connection, and lets Fill open and close it. The rows are stored in the public dt field and
    ''' bound to the first table of the restampingremainder report. PrintToPrinter prints one
    ''' uncollated copy starting at page 1, with report.Rows.Count as the end page. Unlike the other
    ''' methods, this one shows any error in a message box.
    ''' </summary>
    Sub print()
        Try
            Dim classobj As New connectionclass
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim adp As New SqlDataAdapter
            Dim qry As String

            qry = "select * from restampingremainder_print"
            adp = New SqlDataAdapter(qry, classobj.sqlcon)
            dt = New DataTable
            adp.Fill(dt)
            report = New restampingremainder
            report.Database.Tables(0).SetDataSource(dt)
            report.PrintToPrinter(1, False, 1, report.Rows.Count)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the selected record as cancelled by setting status to 1. That status takes it out of
    ''' the status-0 filter used by the local query.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Try
            ' When the grid holds only the new-row, its cell 2 Value is Nothing, and VB's string
            ' comparison treats Nothing = "" as True, so the message appears. Only row 0 is
            ' tested, but the update uses CurrentRow.
            If dgv.Rows(0).Cells(2).Value = "" Then
                MsgBox("There is no record to cancel", MsgBoxStyle.Information)
            Else
                ' The record is matched by company, model and meslno from cells 2 to 4, and only
                ' among rows still at status 0, so a record already cancelled is not counted
                ' again.
                Dim cmd As New SqlCommand("update stamping_details set status=1 where company=@company and model=@model and meslno=@meslno and status=0", con.sqlcon)
                cmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(2).Value
                cmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(3).Value
                cmd.Parameters.Add("@meslno", SqlDbType.VarChar, 500).Value = dgv.CurrentRow.Cells(4).Value
                If con.sqlcon.State = ConnectionState.Closed Then
                    con.sqlcon.Open()
                End If
                Dim retval As Integer
                retval = cmd.ExecuteNonQuery
                con.sqlcon.Close()
                ' The grid row is removed only when exactly one record changed. Example: if two
                ' status-0 records share company, model and meslno, retval is 2; both are updated
                ' but the row stays visible. The remaining rows keep their serial numbers until
                ' the next search.
                If retval = 1 Then
                    dgv.Rows.Remove(dgv.CurrentRow)
                End If
            End If

        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub

    ''' <summary>
    ''' A panchayath change reruns the search using all four current filter values.
    ''' </summary>
    Private Sub cmbpanchayath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpanchayath.SelectedIndexChanged
        Call btnsearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Panchayath-only filter. The panchayath is passed as an exact trimmed value, with no wildcard
    ''' and no uppercasing.
    ''' </summary>
    Sub loadreportbypanchayath()
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = st.loadreport2("panchayath", cmbpanchayath.Text.Trim)
            Dim n As Integer
            Dim row As Integer
            For n = 0 To dt.Rows.Count - 1

                row = dgv.NewRowIndex
                dgv.Rows.Add()


                dgv.Rows(row).Cells(1).Value = row + 1
                dgv.Rows(row).Cells(2).Value = dt.Rows(n).Item(0)
                dgv.Rows(row).Cells(3).Value = dt.Rows(n).Item(1)
                dgv.Rows(row).Cells(4).Value = dt.Rows(n).Item(2)
                dgv.Rows(row).Cells(5).Value = dt.Rows(n).Item(3)
                dgv.Rows(row).Cells(6).Value = dt.Rows(n).Item(4)
                dgv.Rows(row).Cells(7).Value = dt.Rows(n).Item(5)
                dgv.Rows(row).Cells(8).Value = dt.Rows(n).Item(6)
                dgv.Rows(row).Cells(9).Value = dt.Rows(n).Item(7)
                dgv.Rows(row).Cells(10).Value = dt.Rows(n).Item(8)
                dgv.Rows(row).Cells(11).Value = dt.Rows(n).Item(9)
                dgv.Rows(row).Cells(12).Value = dt.Rows(n).Item(10)

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the date view and then runs btnsearch_Click with the current filters. When every
    ''' filter is at its placeholder, the grid is loaded twice. The panchayath list is not rebuilt
    ''' here, so it keeps the entries loaded for the date in effect at Load or refresh time.
    ''' </summary>
    Private Sub dtpdate_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpdate.ValueChanged
        Try
            Call loadreportbydate()
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
        Call btnsearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each filter is either unset (empty name, or combo text equal to its exact placeholder) or
    ''' set. That gives sixteen combinations: fifteen explicit branches and the Else branch for all
    ''' four set. Any combo text other than the exact placeholder counts as set, including empty
    ''' text. The name test uses the untrimmed text. Example: a name of two spaces counts as set,
    ''' yet the loader trims it to "" and sends "%", which matches every name.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        If txtname.Text = "" And cbolmo.Text = "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbydate()
        ElseIf txtname.Text = "" And cbolmo.Text = "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbypanchayath()
        ElseIf txtname.Text = "" And cbolmo.Text = "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbyquarter()
        ElseIf txtname.Text = "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbylmo()
        ElseIf txtname.Text <> "" And cbolmo.Text = "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbyname()
        ElseIf txtname.Text <> "" And cbolmo.Text = "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbyname_panchayath()
        ElseIf txtname.Text <> "" And cbolmo.Text = "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbyquarter_quarter()
        ElseIf txtname.Text <> "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbylmo_name()
        ElseIf txtname.Text = "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbylmo_panchayath()
        ElseIf txtname.Text = "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbylmo_quarter()
        ElseIf txtname.Text = "" And cbolmo.Text = "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbyquarter_panchayath()
        ElseIf txtname.Text = "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbylmo_quarter_lmo_panchayath()
        ElseIf txtname.Text <> "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text = "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbylmo_name_panch()
        ElseIf txtname.Text <> "" And cbolmo.Text <> "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text = "Select Panchayath" Then
            Call loadreportbylmo_name_quarter()
        ElseIf txtname.Text <> "" And cbolmo.Text = "Select a LMO" And cboquarter.Text <> "Select a Quarter" And cmbpanchayath.Text <> "Select Panchayath" Then
            Call loadreportbyquarter_panchayath_name()
        Else
            Call loadreportbylmo_quarter_lmo_panchayath_name()

        End If
    End Sub

    ''' <summary>
    ''' Handles the two button columns. Both read the row through CurrentRow; clicking a cell makes
    ''' its row current, so this is the clicked row.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            If dgv.Columns(e.ColumnIndex).Name = "btnselect" Then
                ' A row whose btnselect cell holds no text (for example the new-row, where Value
                ' is Nothing and compares equal to "") is ignored.
                If dgv.CurrentRow.Cells("btnselect").Value = "" Then
                    Exit Sub
                End If
                ' Opens the request form as an MDI child of master1 at the top-left corner and
                ' fills it from cells 2 to 4 of the current row. The min, max and sensitivity
                ' labels are looked up by company and model.
                RvStampingRequest.MdiParent = master1
                RvStampingRequest.Show()
                RvStampingRequest.Location = New Point(0, 0)
                RvStampingRequest.cboCompany.Text = dgv.CurrentRow.Cells(2).Value
                RvStampingRequest.cboModel.Text = dgv.CurrentRow.Cells(3).Value
                RvStampingRequest.cbomeSlno.Text = dgv.CurrentRow.Cells(4).Value
                RvStampingRequest.lblmin.Text = se.Fetchminvalue(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                RvStampingRequest.lblmax.Text = se.Fetchmaxvalue(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                RvStampingRequest.lblsensitive.Text = se.Fetchsensitivity(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                Dim dtstampcharge As New DataTable
                dtstampcharge = stamp.fetchstampcharge(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                ' Assumes the stamp charge lookup returns at least one row. A DBNull first value
                ' leaves the fees box unchanged. Otherwise the value is rounded to two decimals,
                ' so 123.456 becomes 123.46.
                If Not IsDBNull(dtstampcharge.Rows(0).Item(0)) Then
                    RvStampingRequest.txtFees.Text = Math.Round(dtstampcharge.Rows(0).Item(0), 2)
                End If
                RvStampingRequest.txtCollectAmt.Focus()
                ' This form is hidden rather than closed, so its filters and grid are still there
                ' when it is shown again.
                Me.Hide()
            End If

            ' Opens the stamping form without an MDI parent and keeps this form visible. Rows
            ' whose company cell is empty or Nothing are skipped.
            If dgv.Columns(e.ColumnIndex).Name = "colbtnStamped" Then
                If dgv.CurrentRow.Cells(2).Value = "" Then
                    Exit Sub
                End If
                Ovstamping.Show()
                ' Hides the target form's own grid and passes the company, model, meslno, name,
                ' place and phone values from the current row. It also turns the panchayath combo
                ' into an editable DropDown.
                Ovstamping.dgv1.Visible = False
                Ovstamping.txtCompany.Text = dgv.CurrentRow.Cells(2).Value
                Ovstamping.txtModel.Text = dgv.CurrentRow.Cells(3).Value
                Ovstamping.txtMeslno.Text = dgv.CurrentRow.Cells(4).Value
                Ovstamping.name1 = dgv.CurrentRow.Cells(7).Value
                Ovstamping.place = dgv.CurrentRow.Cells(8).Value
                Ovstamping.phone = dgv.CurrentRow.Cells(9).Value
                Ovstamping.cbopanchayath.Enabled = True
                Ovstamping.cbopanchayath.DropDownStyle = ComboBoxStyle.DropDown
                Ovstamping.lblno.Text = 1
                Dim dtovstampcharge As New DataTable
                dtovstampcharge = stamp.fetchstampcharge(dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(3).Value)
                ' Uses the same stamp charge lookup and DBNull check as the request form, rounded
                ' to two decimals.
                If Not IsDBNull(dtovstampcharge.Rows(0).Item(0)) Then
                    Ovstamping.txtStampCharge.Text = Math.Round(dtovstampcharge.Rows(0).Item(0), 2)
                End If

            End If
        Catch ex As SqlException
            Me.Close()
            login.Show()
        End Try
    End Sub
End Class
