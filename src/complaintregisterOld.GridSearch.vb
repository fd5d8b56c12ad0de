' Fills the form's dgv grid with search results, one method per search box. Each method reads its
' text box, trims it, appends "%", passes it to a matching com query method and copies the
' returned DataTable into the grid one row at a time. The three loadbyallcustomers methods send no
' date and read nine columns of customer and machine data. The five other searches also pass the
' date from dtpdate and read thirteen columns, adding date, complaint, status and technician.
' Every method clears the grid first, so a search replaces what is shown, and any exception is
' swallowed by an empty Catch.
Partial Public Class complaintregisterOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches by the text in txtcbrandall with no date filter. Rows fill cells 1 to 6 and 11, so
    ''' cells 7 to 10, which hold date, complaint, status and technician in the dated searches, stay
    ''' blank here.
    ''' </summary>
    Public Sub loadbyallcustomersbrand()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            ' The grid is cleared before the query runs. If the query throws, the grid is left
            ' empty rather than still showing the previous search's rows.
            dgv.Rows.Clear()
            ' Only the trailing "%" is added to the trimmed text, so "  Acme " is sent as "Acme%".
            dt = com.getallCustomers_bybrand(txtcbrandall.Text.Trim + "%")
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The index is read before Add because Rows.Add inserts above the grid's blank new
                ' row. With rows 0 to 2 filled and the blank row at 3, the record lands at 3 and
                ' the blank row moves to 4.
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                ' None of these methods writes cell 0; mapped data starts at cell 1.
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                ' In the no-date searches the address sits in item 6 and goes straight to cell 11.
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(6) 'CustAddress
                ' IIf evaluates both of its arguments and then picks one. Only the two ID cells
                ' turn DBNull into ""; every other cell receives DBNull unchanged.
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(7)), "", dt.Rows(i).Item(7)) 'CustID
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(8)), "", dt.Rows(i).Item(8)) 'ManchineID
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This is the same copy loop as loadbyallcustomersbrand, but it reads txtcmeslnoall and calls
    ''' getallCustomers_bybrandmeslno. The cell mapping is repeated in all three no-date methods, so
    ''' a column change has to be made in each of them.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmeslno()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.getallCustomers_bybrandmeslno(txtcmeslnoall.Text.Trim + "%")
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(6) 'CustAddress
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(7)), "", dt.Rows(i).Item(7)) 'CustID
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(8)), "", dt.Rows(i).Item(8)) 'ManchineID
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same flow again, reading txtcmodelall and calling getallCustomers_bybrandmodel. Its result
    ''' lands in the same cells as the other two no-date searches.
    ''' </summary>
    Public Sub loadbyallcustomersbrandmodel()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.getallCustomers_bybrandmodel(txtcmodelall.Text.Trim + "%")
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(6) 'CustAddress
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(7)), "", dt.Rows(i).Item(7)) 'CustID
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(8)), "", dt.Rows(i).Item(8)) 'ManchineID
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This is the first of the five dated searches. Each one reads a thirteen-column result whose
    ''' extra columns fill cells 7 to 10.
    ''' </summary>
    Public Sub loadbyname()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' CDate converts the picker's displayed text using the current culture. If that text
            ' cannot be read as a date, the exception jumps to the empty Catch and leaves the
            ' just-cleared grid empty.
            dt = com.fetchbyname(txtcname.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                ' Items 6 to 9 (date, complaint, status, technician) exist only in the dated
                ' results. They shift the address to item 10 and the IDs to items 11 and 12.
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                ' This method writes the address by column name "coladdress", whereas the other
                ' dated searches write item 10 to cell 11 by index.
                dgv.Rows(rowindex).Cells("coladdress").Value = dt.Rows(i).Item(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This search reads txtplacesearch and calls fetchbyplace, with the same date argument and
    ''' column layout as loadbyname.
    ''' </summary>
    Public Sub loadbyplace()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' The place text and the date are converted inside the call, after the grid is
            ' cleared. A bad date therefore also ends with an empty grid.
            dt = com.fetchbyplace(txtplacesearch.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                ' The address is written to cell 11 by index here, matching the no-date searches.
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This search reads txtcom and calls fetchbycompany. Apart from that, its body matches
    ''' loadbyplace line for line.
    ''' </summary>
    Public Sub loadbycompany()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' Only the search text differs between the dated searches; each one gets the same
            ' dtpdate value.
            dt = com.fetchbycompany(txtcom.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This search reads txtmodel and calls fetchbymodel. It is separate from
    ''' loadbyallcustomersbrandmodel, which reads txtcmodelall and sends no date.
    ''' </summary>
    Public Sub loadbymodel()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.fetchbymodel(txtmodel.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                ' As in loadbyplace, item 10 goes to cell 11 by index.
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This search reads txtslno and calls fetchbymeslno with the dtpdate value. It fills the same
    ''' thirteen-column layout.
    ''' </summary>
    Public Sub loadbymeslno()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            dt = com.fetchbymeslno(txtslno.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(10)
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This search reads txtCustIDCmp and calls fetchbyCustID. The ID text gets the same trailing
    ''' "%", so "12" is sent as "12%".
    ''' </summary>
    Public Sub loadbyCustID()
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' As in the other dated searches, the date text is converted with CDate inside the
            ' call.
            dt = com.fetchbyCustID(txtCustIDCmp.Text.Trim + "%", CDate(dtpdate.Text.Trim))
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowindex As Integer = dgv.NewRowIndex
                dgv.Rows.Add()
                dgv.Rows(rowindex).Cells(1).Value = dt.Rows(i).Item(0) 'CustName
                dgv.Rows(rowindex).Cells(2).Value = dt.Rows(i).Item(1) 'CompanyName
                dgv.Rows(rowindex).Cells(3).Value = dt.Rows(i).Item(2) 'Brand
                dgv.Rows(rowindex).Cells(4).Value = dt.Rows(i).Item(3) 'Model
                dgv.Rows(rowindex).Cells(5).Value = dt.Rows(i).Item(4) 'ManchineSlNo
                dgv.Rows(rowindex).Cells(6).Value = dt.Rows(i).Item(5) 'Mobile
                dgv.Rows(rowindex).Cells(7).Value = dt.Rows(i).Item(6) 'Date
                dgv.Rows(rowindex).Cells(8).Value = dt.Rows(i).Item(7) 'Complaint
                dgv.Rows(rowindex).Cells(9).Value = dt.Rows(i).Item(8) 'Status
                dgv.Rows(rowindex).Cells(10).Value = dt.Rows(i).Item(9) 'Technician
                dgv.Rows(rowindex).Cells(11).Value = dt.Rows(i).Item(10)
                ' The customer and machine IDs come from items 11 and 12. A null ID becomes "" so
                ' that these cells hold text.
                dgv.Rows(rowindex).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(i).Item(11)), "", dt.Rows(i).Item(11))
                dgv.Rows(rowindex).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(i).Item(12)), "", dt.Rows(i).Item(12))
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
