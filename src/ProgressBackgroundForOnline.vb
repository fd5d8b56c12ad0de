' Copies selected tables from a local SQL Server database to an online one on a BackgroundWorker,
' replacing each online table's whole contents with the local rows. The Boolean properties choose
' the tables, and Load reads them once into lst in a fixed order, so they must be set before the
' form loads. DoWork calls copyclick, which walks lst and calls onlinecopy for each selected
' table, reporting progress after each one. ProgressChanged and RunWorkerCompleted then update the
' bar, the label and the final message on the UI thread. The OnelineTable properties only store
' strings and take no part in the copy.
Imports System.data
Imports System.data.SqlClient
Imports System.threading
Imports System.ComponentModel
Imports System.Net.Mail
Public Class ProgressBackgroundForOnline

    ''' <summary>
    ''' Supplies both connections: dupcon() for reading local rows and sqlonlinecon() for writing to
    ''' the online server.
    ''' </summary>
    Public con As New connectionclass
    ''' <summary>
    ''' Each setter below copies its property's value into the matching public field of this group,
    ''' so each field always equals its property; lst reads the properties, not these fields.
    ''' </summary>
    Public customer_records1 As Boolean = False
    Public machine_history1 As Boolean = False
    Public Stamping_details1 As Boolean = False
    Public service_details1 As Boolean = False
    Public servicemaster1 As Boolean = False
    Public sevicespare_details1 As Boolean = False
    Public complaint_records1 As Boolean = False
    Public eng_stock1 As Boolean = False
    Public SERVICE_ENGINEER_DETAILS1 As Boolean = False

    ''' <summary>
    ''' Runs on the worker thread, so it touches controls only through Invoke. If copyclick throws,
    ''' the tables already copied stay committed online.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Me.Invoke(Sub()
                      ProgressBar1.Value = 0
                      ProgressBar1.Show()
                  End Sub)
        Try
            copyclick()
        Catch ex As Exception
            ' The exception is rethrown, so the tables after the failing one are skipped.
            ' RunWorkerCompleted still runs, with e.Error set to this exception.
            Throw
        Finally
            ' Runs on success and on failure, holding the worker open for one second before
            ' RunWorkerCompleted fires.
            Thread.Sleep(1000)
        End Try
    End Sub
    Private _customer_records As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property customerrecords() As Boolean
        Get
            Return Me._customer_records
        End Get

        Set(ByVal value As Boolean)

            ' The If/Else leaves customer_records1 equal to value; the other table properties
            ' below follow the same pattern.
            Me._customer_records = value
            If _customer_records Then
                customer_records1 = True
            Else
                customer_records1 = False
            End If
        End Set
    End Property
    Private _machine_history As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property MachineHistory() As Boolean
        Get
            Return Me._machine_history
        End Get

        Set(ByVal value As Boolean)

            Me._machine_history = value
            If _machine_history Then
                machine_history1 = True
            Else
                machine_history1 = False
            End If
        End Set
    End Property

    Private _Stamping_details As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property StampingDetails() As Boolean
        Get
            Return Me._Stamping_details
        End Get

        Set(ByVal value As Boolean)

            Me._Stamping_details = value
            If _Stamping_details Then
                Stamping_details1 = True
            Else
                Stamping_details1 = False
            End If
        End Set
    End Property
    Private _service_details As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property ServiceDetails() As Boolean
        Get
            Return Me._service_details
        End Get

        Set(ByVal value As Boolean)

            Me._service_details = value
            If _service_details Then
                service_details1 = True
            Else
                service_details1 = False
            End If
        End Set
    End Property
    Private _servicemaster As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property ServiceMaster() As Boolean
        Get
            Return Me._servicemaster
        End Get

        Set(ByVal value As Boolean)

            Me._servicemaster = value
            If _servicemaster Then
                servicemaster1 = True
            Else
                servicemaster1 = False
            End If
        End Set
    End Property
    Private _sevicespare_details As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property ServiceSpares() As Boolean
        Get
            Return Me._sevicespare_details
        End Get

        Set(ByVal value As Boolean)

            Me._sevicespare_details = value
            If _sevicespare_details Then
                sevicespare_details1 = True
            Else
                sevicespare_details1 = False
            End If
        End Set
    End Property
    Private _complaint_records As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property ComplaintRecords() As Boolean
        Get
            Return Me._complaint_records
        End Get

        Set(ByVal value As Boolean)

            Me._complaint_records = value
            If _complaint_records Then
                complaint_records1 = True
            Else
                complaint_records1 = False
            End If
        End Set
    End Property
    Private _eng_stock As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property EnggStock() As Boolean
        Get
            Return Me._eng_stock
        End Get

        Set(ByVal value As Boolean)

            Me._eng_stock = value
            If _eng_stock Then
                eng_stock1 = True
            Else
                eng_stock1 = False
            End If
        End Set
    End Property
    Private _SERVICE_ENGINEER_DETAILS As Boolean = False
    <Category("Online"), Description("Select Table.")> _
       Public Property ServiceEngineer() As Boolean
        Get
            Return Me._SERVICE_ENGINEER_DETAILS
        End Get

        Set(ByVal value As Boolean)

            Me._SERVICE_ENGINEER_DETAILS = value
            If _SERVICE_ENGINEER_DETAILS Then
                SERVICE_ENGINEER_DETAILS1 = True
            Else
                SERVICE_ENGINEER_DETAILS1 = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Pairs each table name with whether it is selected. Only the values at Load are stored, so
    ''' changing a property after Load does not change which tables are copied.
    ''' </summary>
    Private lst As New System.Collections.Generic.List(Of KeyValuePair(Of String, Boolean))
    Private Sub ProgressBackgroundForOnline_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' DoWork and copyclick set ProgressBar1 and Label5 through Invoke, on the UI thread. This
        ' flag turns off the cross-thread check.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The order of these entries is the order in which copyclick copies the tables.
        lst.Add(New KeyValuePair(Of String, Boolean)("customer_records", Me.customerrecords))
        ' 1 
        lst.Add(New KeyValuePair(Of String, Boolean)("machine_history", Me.MachineHistory))
        '2
        lst.Add(New KeyValuePair(Of String, Boolean)("Stamping_details", Me.StampingDetails))
        '3
        lst.Add(New KeyValuePair(Of String, Boolean)("service_details", Me.ServiceDetails))
        '4
        lst.Add(New KeyValuePair(Of String, Boolean)("servicemaster", Me.ServiceMaster))
        '5
        lst.Add(New KeyValuePair(Of String, Boolean)("sevicespare_details", Me.ServiceSpares))
        '6
        lst.Add(New KeyValuePair(Of String, Boolean)("complaint_records", Me.ComplaintRecords))
        '7
        lst.Add(New KeyValuePair(Of String, Boolean)("eng_stock", Me.EnggStock))
        '8
        lst.Add(New KeyValuePair(Of String, Boolean)("SERVICE_ENGINEER_DETAILS", Me.ServiceEngineer))
        '9

        cnt = 0
    End Sub
    ''' <summary>
    ''' Replaces the online copy of one table with the local rows and returns 1 when it finishes.
    ''' Any failure comes back as an exception, not as a different return value.
    ''' </summary>
    Function onlinecopy(ByVal tablename As String, Optional ByVal whr As String = "") As Integer
        ' The local rows are read before the online table is emptied, and the truncate and the
        ' bulk copy share one transaction, so if either throws the online rows are kept.
        ' whr is appended as given after the table name, so a non-empty value must be a full
        ' clause such as a WHERE. The empty default selects every row.
        Dim str As String = "select * from  " & tablename & "  " & whr
        ' The table name and whr are joined into the SQL text unchanged, so tablename must be a
        ' valid table name on both servers.
        Dim oledb As New SqlDataAdapter(str, con.dupcon())
        Dim dt As New DataTable
        If con.dupcon().State = ConnectionState.Closed Then con.dupcon().Open()
        oledb.Fill(dt)
        con.dupcon().Close()
        ' The online connection is opened here only if it is closed.
        Dim onlinecon As SqlConnection = con.sqlonlinecon()
        If onlinecon.State = ConnectionState.Closed Then onlinecon.Open()
        ' BeginTransaction needs the open connection from the line above. The same tran must be
        ' given to the command and to SqlBulkCopy, or they would not be part of it.
        Dim tran As SqlTransaction = onlinecon.BeginTransaction()
        Try
            ' In SQL Server a TRUNCATE inside a transaction can be rolled back, so the Rollback
            ' below restores the online rows.
            Dim qyry As New SqlCommand("truncate table  " & tablename & " ", onlinecon, tran)
            qyry.ExecuteNonQuery()
            ' With no local rows the bulk copy is skipped, but the truncate is still committed.
            ' For example, an empty local service_details leaves the online service_details empty.
            If dt.Rows.Count > 0 Then
                ' No ColumnMappings are set, so columns are matched by position. The local and
                ' online tables need the same column order and compatible types.
                Dim bulkCopy As New SqlBulkCopy(onlinecon, SqlBulkCopyOptions.Default, tran)
                bulkCopy.DestinationTableName = tablename
                ' A timeout of 0 removes the time limit, so a large table is not cut off partway
                ' through the copy.
                bulkCopy.BulkCopyTimeout = 0
                bulkCopy.WriteToServer(dt)
                bulkCopy.Close()
            End If
            tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
        ' Both connections are closed only on the success path; the Throw above leaves this method
        ' before these lines.
        onlinecon.Close()
        con.dupcon.Close()
        Return 1
    End Function

    ''' <summary>
    ''' Counts the tables copied since Load, which is its only reset; ProgressChanged uses it as the
    ''' bar's maximum.
    ''' </summary>
    Private cnt As Integer

    ''' <summary>
    ''' Copies the selected tables in lst order and stops at the first table whose onlinecopy
    ''' throws, passing the exception on to DoWork.
    ''' </summary>
    Sub copyclick(Optional ByVal formname As String = "")
        Dim frmname As Object
        Dim frm As New Form
        frm.Name = frmname
        Dim i As Integer
        Dim cnt2 As Integer
        ' A table whose flag was False at Load is skipped, with no call and no progress report.
        For Each row As KeyValuePair(Of String, Boolean) In lst
            Me.Invoke(Sub() Label5.Text = "Copying to online Started...")
            If row.Value Then
                i = onlinecopy(row.Key)
                ' Because onlinecopy returns 1, cnt2 counts the tables copied in this run. It
                ' starts at 0 on each call, while cnt keeps counting across runs.
                cnt2 += i
                cnt += 1
                ' ReportProgress throws InvalidOperationException unless the worker's
                ' WorkerReportsProgress is True. The value passed is a count of tables, not a
                ' percentage.
                BackgroundWorker1.ReportProgress(cnt2)
                ' The lambda captures row, so it shows the name of the table just copied.
                Me.Invoke(Sub() Label5.Text = row.Key + " Records is upto date. Updating...")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Raised on the UI thread for each ReportProgress call, so it can set the bar directly.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' cnt is incremented before each report, so Maximum is never below the reported value and
        ' setting Value cannot go out of range. For example, on the third table copied since Load,
        ' cnt2 = 3 and cnt = 3, giving Maximum 3 and Value 3. On a second run without reloading,
        ' cnt continues from the first run's total while cnt2 restarts at 1.
        ProgressBar1.Maximum = cnt
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork ends, including the one-second wait in its Finally.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ProgressBar1.Hide()
        ' Any exception from onlinecopy, whether from either connection or from SQL, ends up here
        ' as e.Error and produces the same message. Label5 then keeps showing the last table that
        ' succeeded.
        If e.Error IsNot Nothing Then
            MsgBox("Check connection ...")
            Return
        End If
        Label5.Text = "Updates Completed !"
        MsgBox("Updates Completed")

    End Sub
    ''' <summary>
    ''' These string properties, like the Boolean ones, carry Category and Description attributes,
    ''' which group them under Online in a property grid. Nothing else in this class reads them.
    ''' </summary>
    Private _table1 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable1() As String
        Get
            Return Me._table1
        End Get
        Set(ByVal value As String)
            _table1 = value
        End Set
    End Property

    Private _table2 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable2() As String
        Get
            Return Me._table2
        End Get
        Set(ByVal value As String)
            _table2 = value
        End Set
    End Property
    Private _table3 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable3() As String
        Get
            Return Me._table3
        End Get
        Set(ByVal value As String)
            _table3 = value
        End Set
    End Property
    Private _table4 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable4() As String
        Get
            Return Me._table4
        End Get
        Set(ByVal value As String)
            _table4 = value
        End Set
    End Property
    Private _table5 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable5() As String
        Get
            Return Me._table5
        End Get
        Set(ByVal value As String)
            _table5 = value
        End Set
    End Property
    Private _table6 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable6() As String
        Get
            Return Me._table6
        End Get
        Set(ByVal value As String)
            _table6 = value
        End Set
    End Property
    Private _table7 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable7() As String
        Get
            Return Me._table7
        End Get
        Set(ByVal value As String)
            _table7 = value
        End Set
    End Property
    Private _table8 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable8() As String
        Get
            Return Me._table8
        End Get
        Set(ByVal value As String)
            _table8 = value
        End Set
    End Property
    Private _table9 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable9() As String
        Get
            Return Me._table9
        End Get
        Set(ByVal value As String)
            _table9 = value
        End Set
    End Property
    Private _table10 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable10() As String
        Get
            Return Me._table10
        End Get
        Set(ByVal value As String)
            _table10 = value
        End Set
    End Property
    Private _table11 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable11() As String
        Get
            Return Me._table11
        End Get
        Set(ByVal value As String)
            _table11 = value
        End Set
    End Property
    Private _table12 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable12() As String
        Get
            Return Me._table12
        End Get
        Set(ByVal value As String)
            _table12 = value
        End Set
    End Property
    Private _table13 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable13() As String
        Get
            Return Me._table13
        End Get
        Set(ByVal value As String)
            _table13 = value
        End Set
    End Property
    Private _table14 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable14() As String
        Get
            Return Me._table14
        End Get
        Set(ByVal value As String)
            _table14 = value
        End Set
    End Property
    Private _table15 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable15() As String
        Get
            Return Me._table15
        End Get
        Set(ByVal value As String)
            _table15 = value
        End Set
    End Property
    Private _table16 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable16() As String
        Get
            Return Me._table16
        End Get
        Set(ByVal value As String)
            _table16 = value
        End Set
    End Property
    Private _table17 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable17() As String
        Get
            Return Me._table17
        End Get
        Set(ByVal value As String)
            _table17 = value
        End Set
    End Property
    Private _table18 As String
    <Category("Online"), Description("Select Table.")> _
       Public Property OnelineTable18() As String
        Get
            Return Me._table18
        End Get
        Set(ByVal value As String)
            _table18 = value
        End Set
    End Property

End Class
