' Builds an HSN-wise tax summary from either the sale tables or the purchase tables and exports it
' to an Excel file the user picks. Button1_Click queries rows grouped by HSN, model, tax rate and
' tax amounts into the DTALUVA table, then creates a workbook holding only a styled header row and
' saves it. printxls_odbcAluva reopens that saved file through ODBC and inserts one worksheet row
' per DTALUVA row, using the header captions as column names. title then widens the columns and
' saves again. Each step closes its workbook before the next one opens the file.
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Color
Imports System.ComponentModel
Imports excel = Microsoft.Office.Interop.Excel
Imports System.IO
Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trn_Type chooses the table set: "SAL" reads machine sale details and any other value reads
    ''' purchase details. cmbinvty filters on the master's CU_GST: index 0 applies no filter, 1
    ''' keeps non-empty values and 2 keeps empty ones.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strSeed As String
        Dim cmd As New SqlDataAdapter
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim style As Excel.Style
        If Trn_Type = "SAL" Then
            If cmbinvty.SelectedIndex = 0 Then
                strSeed = " and D.SALEDATE >= @Sdate and D.SALEDATE < @Edate "
            ElseIf cmbinvty.SelectedIndex = 1 Then
                strSeed = " AND MD.CU_GST!=''  and D.SALEDATE >= @Sdate and D.SALEDATE < @Edate "
            ElseIf cmbinvty.SelectedIndex = 2 Then
                strSeed = " AND MD.CU_GST=''  and D.SALEDATE >= @Sdate and D.SALEDATE < @Edate "
            End If
            ' Grouping also by d.cgstamt and d.sgstamt lets each CASE test those per-row values. A
            ' group with non-zero CGST and zero SGST is reported as IGST: its summed CGST moves to
            ' igstamt and cgstamt shows 0. For example, two rows with cgstamt 90 and sgstamt 0
            ' give Qty 2, cgstamt 0 and igstamt 180. In this query totamt includes cess.
            Dim selstk As String = "select m.hsn,d.model as description,count(d.model) as Qty, 'Nos' as Unit, sum(d.price) as taxable,sum(d.taxamt) as taxamt,d.taxper,case when (d.cgstamt!=0 and d.sgstamt=0) then '0' else  SUM(D.CGSTAMT) end as cgstamt,sum(d.sgstamt) as sgstamt,case when (d.cgstamt!=0 and d.sgstamt=0) then sum(d.cgstamt)ELSE '0' end as igstamt, d.cess,sum(d.cess+d.cgstamt+d.sgstamt+d.price) as totamt from MACHINE_sale_details AS d inner join MECHINE_DETAILS AS m on  m.MODEL=d.Model INNER JOIN MACHINE_SALE_MASTER MD ON MD.INVOICENO=D.INVOICENO where m.status=0 and d.status=0 " + strSeed + " group by m.hsn,d.taxper,d.model,d.cgstamt,d.sgstamt,d.cess  "
            cmd = New SqlDataAdapter(selstk, con.dupcon())
        Else
            If cmbinvty.SelectedIndex = 0 Then
                strSeed = " and D.PDATE >= @Sdate and D.PDATE < @Edate "
            ElseIf cmbinvty.SelectedIndex = 1 Then
                strSeed = " AND MD.CU_GST!=''  and D.PDATE >= @Sdate and D.PDATE < @Edate "
            ElseIf cmbinvty.SelectedIndex = 2 Then
                strSeed = " AND MD.CU_GST=''  and D.PDATE >= @Sdate and D.PDATE < @Edate "
            End If
            ' Same shape as the sale query, but taxper is the sum of the two per-row percentages
            ' and totamt has no cess. Cess is always an empty string, so the KFC column stays
            ' blank for purchases.
            Dim selstk As String = "select m.hsn,d.model as description,count(d.model) as Qty, 'Nos' as Unit, sum(d.price) as taxable,sum(d.taxamt) as taxamt,d.cgstperp+d.sgstperp as taxper,case when (d.cgstamt!=0 and d.sgstamt=0) then '0' else  SUM(D.CGSTAMT) end as cgstamt,sum(d.sgstamt) as sgstamt,case when (d.cgstamt!=0 and d.sgstamt=0) then sum(d.cgstamt)ELSE '0' end as igstamt, sum(d.cgstamt+d.sgstamt+d.price) as totamt,'' as Cess from MeCHINE_purchase_details AS d inner join MECHINE_DETAILS AS m on  m.MODEL=d.Model INNER JOIN MeCHINE_purchase_MASTER MD ON MD.PurchaseNo=D.PurchaseNo  where m.status=0 and d.status=0 " + strSeed + "  group by m.hsn,d.cgstperp,d.sgstperp,d.model,d.cgstamt,d.sgstamt  "
            cmd = New SqlDataAdapter(selstk, con.dupcon())
        End If
        ' ToShortDateString drops the time of day, so the lower bound starts at midnight of the
        ' From day and that day is included.
        cmd.SelectCommand.Parameters.Add("@Sdate", SqlDbType.DateTime).Value = dtfrom.Value.ToShortDateString
        ' One day is added because the picker value becomes midnight, and the upper bound would
        ' otherwise drop sales later on the To day. For example, To = the 5th gives an exclusive
        ' upper bound of the 6th at 00:00.
        cmd.SelectCommand.Parameters.Add("@edate", SqlDbType.DateTime).Value = dtTo.Value.AddDays(1).ToShortDateString
        If con.dupcon().State = ConnectionState.Closed Then
            con.dupcon().Open()
        End If
        ' Fill adds to any rows already present, so clearing first keeps a repeated click from
        ' exporting the previous result again.
        DTALUVA.Rows.Clear()
        cmd.Fill(DTALUVA)
        con.dupcon().Close()

        Dim FILENAME As String
        SaveFileDialog1.Filter = "(Excel)|*.xls|All files (*.*)|*.*"

        ' Cancelling stops here after the query has already filled DTALUVA, and no file is
        ' written.
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            FILENAME = SaveFileDialog1.FileName.Trim()
        Else
            Exit Sub
        End If
        Dim objMissing As Object = System.Reflection.Missing.Value
        Dim intColNo As Integer
        Dim objWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim objApp As Microsoft.Office.Interop.Excel.Application
        objSheet = New Microsoft.Office.Interop.Excel.Worksheet
        objApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        objWorkBook = objApp.Workbooks.Add(objMissing)
        objSheet = objWorkBook.Sheets("sheet1")
        ' Adds a workbook-level named style. Each header cell below is assigned it by name, so all
        ' eleven captions share the bold font and PowderBlue fill.
        style = objSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")
        intColNo = 1
        ' The header text doubles as the column names that the ODBC INSERT in printxls_odbcAluva
        ' targets, so each caption must match that column list exactly.
        objSheet.Cells(1, intColNo) = "HSN"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "DESCRIPTION"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "Qty"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "UNIT"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "TAXABLEAMT"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "CGST"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "SGST"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "IGST"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "KFC"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "TOTALAMT"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        intColNo += 1
        objSheet.Cells(1, intColNo) = "TAXRATE"
        style.Font.Bold = True
        style.Interior.Color = ColorTranslator.ToOle(Color.PowderBlue)
        objSheet.Cells(1, intColNo).style = "NewStyle"
        ' At this point the sheet holds only captions, so this sizes columns to them; title refits
        ' A:S after the data rows are inserted.
        objSheet.Range("A1:K1").EntireColumn.AutoFit()
        ' The workbook is saved and Excel is quit before printxls_odbcAluva opens the same file
        ' over ODBC.
        objSheet.SaveAs(FILENAME)
        objWorkBook.Close()
        objApp.Quit()
        releaseObject(objApp)
        releaseObject(objWorkBook)
        releaseObject(objSheet)
        ' Data rows go in first, then title reopens the file to fit the column widths to them, and
        ' only after that is the file opened in its default application.
        printxls_odbcAluva(FILENAME)
        title(FILENAME)
        System.Diagnostics.Process.Start(FILENAME)
    End Sub
    ''' <summary>
    ''' Reopens the saved workbook in a visible Excel instance, autofits columns A to S of its first
    ''' sheet so the inserted data fits, and saves before quitting. The long run of Missing
    ''' arguments fills Open's optional parameters.
    ''' </summary>
    Sub title(ByVal path As String)
        Dim MyMissing As Object = System.Reflection.Missing.Value
        Dim ExApp As Microsoft.Office.Interop.Excel.Application
        Dim filename As String
        filename = path
        ExApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        ExApp.Visible = True
        Dim ExBook As Microsoft.Office.Interop.Excel.Workbook = ExApp.Workbooks.Open(filename, _
         MyMissing, MyMissing, MyMissing, MyMissing, MyMissing, MyMissing, MyMissing, _
         MyMissing, MyMissing, MyMissing, MyMissing, MyMissing, MyMissing, MyMissing)

        Dim ExSheet As Microsoft.Office.Interop.Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet

        ExSheet = ExBook.Sheets(1)
        ExSheet.Range("A:S").Columns.AutoFit()
        ExBook.Save()
        ExBook.Close()
        ExApp.Quit()
        releaseObject(ExApp)
        releaseObject(ExBook)
        releaseObject(ExSheet)
    End Sub
    Sub printxls_odbcAluva(ByVal path As String)
        Dim fidirr As String
        ' The folder part of the path becomes defaultdir. SaveFileDialog returns a full path, so a
        ' backslash is present.
        Dim filedir = path.Substring(0, path.LastIndexOf("\"))
        Dim cncl As System.Data.Odbc.OdbcConnection
        Dim constrr As String
        ' Uses the Excel Files ODBC DSN, with dbq pointing at the workbook just saved by
        ' Button1_Click.
        constrr = "Dsn=Excel Files;dbq=" + path + ";defaultdir=" + filedir + ";driverid=1046;maxbuffersize=2048;pagetimeout=5"
        cncl = New System.Data.Odbc.OdbcConnection(constrr)
        Dim odbccomm As System.Data.Odbc.OdbcCommand
        Dim i As Integer
        Dim result As Integer
        result = 0
        cncl.Open()
        For i = 0 To DTALUVA.Rows.Count - 1
            ' The Excel ODBC driver reads row 1 of Sheet1 as column names, so these names must be
            ' the header captions written in Button1_Click. Each insert adds the next row below
            ' the existing data.
            fidirr = "INSERT INTO [Sheet1$] (HSN,DESCRIPTION,Qty,UNIT,TAXABLEAMT,CGST,SGST,IGST,KFC,TOTALAMT,TAXRATE)VALUES (?,?,?,?,?,?,?,?,?,?,?)"
            odbccomm = New System.Data.Odbc.OdbcCommand(fidirr, cncl)
            ' ODBC binds "?" parameters by position, so this array's order must follow the INSERT
            ' column list: cess lands in KFC and Taxper in TAXRATE. DataTable column lookup
            ' ignores case when there is no exact match, so Hsn finds hsn and cess finds the
            ' purchase query's Cess.
            For Each colName As String In New String() {"Hsn", "DESCRIPTION", "Qty", "Unit", "taxable", "cgstAMT", "sgstAMT", "IGSTAMT", "cess", "TOTAMT", "Taxper"}
                ' ToString turns every value into text, so a DBNull cell is inserted as an empty
                ' string.
                odbccomm.Parameters.AddWithValue("?", DTALUVA.Rows(i).Item(colName).ToString())
            Next
            result = odbccomm.ExecuteNonQuery()
            odbccomm.Dispose()
        Next
        cncl.Close()
        cncl.Dispose()
    End Sub
End Class
