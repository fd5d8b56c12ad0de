' Prepares a complaint register form and fills its customer grid from searches. On load it
' disables the optional groups and labels, sets the date to today, checks rbold, and clears and
' hides the AMC, spare and service status boxes. It then loads suggestion lists from amc into four
' text boxes and decides how the registration number is set. The model list depends on the company
' box text, so AutoCompleteModel must run after a company is entered. Two search routines rebuild
' the grid from com results for a typed name or place.
Imports evleto.clsBusinessLayer
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class complaintregisterOld
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Any failure while preparing the form closes it and shows the login form instead. The user
    ''' rights call sits outside the Try, so it runs after either path, using the trimmed user name
    ''' from master1.lblUser.
    ''' </summary>
    Private Sub complaintregister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AutoCompleteFields(txtSearch)
            Btnregister.Enabled = False
            GroupBox5.Enabled = False
            dtpdate.Value = Date.Today
            GroupBox6.Enabled = False
            GroupBox8.Enabled = False
            grpbrandall.Enabled = False
            grpnameall.Enabled = False
            grpplaceall.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Label2.Enabled = False
            rbold.Checked = True
            txtamcdate.Clear()
            txtwithspare.Clear()
            txtservicestatus.Clear()

            autocompletecompany()
            autocompletename()
            autocompleteplace()
            autocompletecomplaint()
            txtamcdate.Visible = False
            txtwithspare.Visible = False
            txtservicestatus.Visible = False

            ' Auto_Gen_Cmp_No settles both things at once. When it returns True, the box is locked
            ' and filled from Generate_ID. When it returns False, the box stays editable and
            ' starts empty for manual entry.
            txtComplaintRegno.ReadOnly = Auto_Gen_Cmp_No()
            If txtComplaintRegno.ReadOnly = True Then
                txtComplaintRegno.Text = Generate_ID()
            Else
                txtComplaintRegno.Text = ""
            End If


        Catch ex As Exception
            Me.Close()
            login.Show()
        End Try
        User.SetUserRights(master1.lblUser.Text.Trim)
    End Sub

    Public Sub autocompletecompany()
        Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection
        ' The empty collection made above is replaced by the one amc returns. SuggestAppend both
        ' lists matches and completes the typed text inline.
        col = amc.autocompletecompany()
        txtcompanym.AutoCompleteCustomSource = col
        txtcompanym.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcompanym.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub autocompletename()
        Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection
        col = amc.autocompletename()
        txtcnamem.AutoCompleteCustomSource = col
        txtcnamem.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcnamem.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub autocompleteplace()
        Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection
        col = amc.autocompleteplace()
        txtplace.AutoCompleteCustomSource = col
        txtplace.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtplace.AutoCompleteSource = AutoCompleteSource.CustomSource


    End Sub

    Public Sub autocompletecomplaint()
        Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection
        col = amc.autocompletecomplaint()
        txtcomplaint.AutoCompleteCustomSource = col
        txtcomplaint.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtcomplaint.AutoCompleteSource = AutoCompleteSource.CustomSource

    End Sub
    Public Sub AutoCompleteModel()
        Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection
        ' Suggestions come from the company text at the moment of the call, so the list does not
        ' follow a later change of company.
        col = amc.autocompletemodel(txtcompanym.Text.Trim)
        txtmodelm.AutoCompleteCustomSource = col
        txtmodelm.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtmodelm.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Private Sub txtcname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loadbyname()
    End Sub

#End Region

    Public Sub loadbyallcustomersname()
        Try

            Dim dt As DataTable
            dt = New DataTable()

            Dim index As Integer
            dt.Rows.Clear()
            ' Clearing the grid first makes each search replace the earlier results rather than
            ' add to them.
            dgv.Rows.Clear()
            ' The trimmed name gets a trailing %, the SQL wildcard, so the text can be matched as
            ' a prefix. An empty box becomes just %.
            dt = com.getallCustomers(txtcnameall.Text.Trim & "%")
            For j As Integer = 0 To dt.Rows.Count - 1
                ' Take the placeholder row's index before adding, because Rows.Add inserts the new
                ' row at that index. If the grid has no new-row placeholder, NewRowIndex is -1,
                ' the first cell write throws, and the Catch below ends the fill and shows the error.
                index = Me.dgv.NewRowIndex()
                dgv.Rows.Add()
                ' Result columns 0 to 5 go to cells 1 to 6, and column 6 goes to cell 11. Cells 0
                ' and 7 to 10 are not written here.
                dgv.Rows(index).Cells(1).Value = dt.Rows(j).Item(0)
                dgv.Rows(index).Cells(2).Value = dt.Rows(j).Item(1)
                dgv.Rows(index).Cells(3).Value = dt.Rows(j).Item(2)
                dgv.Rows(index).Cells(4).Value = dt.Rows(j).Item(3)
                dgv.Rows(index).Cells(5).Value = dt.Rows(j).Item(4)
                dgv.Rows(index).Cells(6).Value = dt.Rows(j).Item(5)
                dgv.Rows(index).Cells(11).Value = dt.Rows(j).Item(6)
                ' A database null in the customer or machine ID column is stored as an empty
                ' string, so these cells hold text rather than DBNull.
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(j).Item(7)) = True, "", dt.Rows(j).Item(7))
                dgv.Rows(index).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(j).Item(8)) = True, "", dt.Rows(j).Item(8))

            Next
        Catch ex As Exception
            ' The message only reports the error; rows added before the failure stay in the grid.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub loadbyallcustomersplace()
        Try
            Dim dt As DataTable
            dt = New DataTable()

            Dim index As Integer
            dt.Rows.Clear()
            dgv.Rows.Clear()
            ' This is the same fill as the name search, but by place. Because both routines use
            ' the same cell mapping, a change to the result columns must be made in both.
            dt = com.getallCustomers_byplace(txtcplaceall.Text.Trim & "%")
            For j As Integer = 0 To dt.Rows.Count - 1
                index = Me.dgv.NewRowIndex()
                dgv.Rows.Add()
                dgv.Rows(index).Cells(1).Value = dt.Rows(j).Item(0)
                dgv.Rows(index).Cells(2).Value = dt.Rows(j).Item(1)
                dgv.Rows(index).Cells(3).Value = dt.Rows(j).Item(2)
                dgv.Rows(index).Cells(4).Value = dt.Rows(j).Item(3)
                dgv.Rows(index).Cells(5).Value = dt.Rows(j).Item(4)
                dgv.Rows(index).Cells(6).Value = dt.Rows(j).Item(5)
                dgv.Rows(index).Cells(11).Value = dt.Rows(j).Item(6)
                dgv.Rows(index).Cells("colCustID").Value = IIf(IsDBNull(dt.Rows(j).Item(7)) = True, "", dt.Rows(j).Item(7))
                dgv.Rows(index).Cells("colmanchineID").Value = IIf(IsDBNull(dt.Rows(j).Item(8)) = True, "", dt.Rows(j).Item(8))

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
