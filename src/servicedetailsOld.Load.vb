' Sets up a service-details form and fills its spare grid. On load it resets the charge fields and
' option buttons, fills the grid with the full list, shows the financial year and applies the
' current user's rights. A second fill loads the rows of one complaint number for editing and
' locks that number. Both fills use the same column layout and show Nill in place of a 01-jan-1900
' date. Enter and Escape handlers move focus forward and back through the entry fields, and the
' total is worked out when the service charge is confirmed.
#Region "Imports"

Imports System.Data.SqlClient
#End Region
Partial Public Class servicedetailsOld
    Inherits System.Windows.Forms.Form

#Region "Class Objects"

#End Region

#Region "Assign Work Load"
    Private Sub assignwork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rbno.Focus()
        ' The service charge stays disabled until loadreportformodify finds a completed complaint,
        ' and both amounts start at zero so the total sum has numbers to add.
        txtservicecharge.Enabled = False
        txtservicecharge.Text = 0
        txtverification.Text = 0
        bntcompleted.Enabled = False
        GroupBox7.Enabled = False
        rb2.Checked = True
        colcno.Visible = False
        GroupBox1.Enabled = False
        rbno1.Checked = True
        Button1.Enabled = False
        lblcno.Visible = False
        lblsno.Visible = False
        ' Calls the date picker's handler directly so that its logic runs once at load, before any
        ' user change.
        dtpstamp_ValueChanged(sender, e)
        loadreport()
        Dim dt As New DataTable
        dt = fc.fetch_fina_year
        Try

            ' Joins the first two columns of the first financial-year row with a slash, so values
            ' A and B show as A/B.
            txtfyear.Text = dt.Rows(0).Item(0) & "/" & dt.Rows(0).Item(1)
        Catch ioute As IndexOutOfRangeException
            MsgBox("Please set the financial year", MsgBoxStyle.Information)
        End Try
        AutoCompleteFields(txtComplaintRegno)
        ' Rights are applied for the trimmed user name shown on master1.
        User.SetUserRights(My.Forms.master1.lblUser.Text.Trim)
        ' The incentive controls are only made visible here and are never hidden, so when the flag
        ' is off they keep their designer setting.
        If Me.Enable_Incentive = True Then
            lblIncentive.Visible = True
            txtIncentive.Visible = True
        End If
    End Sub
#End Region

#Region "Fetch the Spare Details"
    Sub loadspares(ByVal EngName As String)
        Dim sprname As New ArrayList
        cmbspare.Items.Clear()
        sprname.Clear()
        ' Category and subcategory are trimmed and uppercased before the lookup, together with the
        ' engineer name passed in.
        sprname = se.fetchsparesByEng(cmbCategory.Text.Trim().ToUpper(), cmbSubcategory.Text.Trim.ToUpper, EngName)
        Dim index As Integer
        For index = 0 To sprname.Count - 1
            cmbspare.Items.Add(sprname(index))
        Next
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Loads the Miscept Details"

    Sub loadreport()
        ' Any error here ends the fill with a message, leaving the rows added so far in the grid.
        Try
            Dim dt As New DataTable
            Dim index As Integer

            dt.Rows.Clear()
            dgviewspare.Rows.Clear()

            dt = se.loadreport

            ' Source columns 0 to 15 go into grid cells 1 to 16, and column 16 goes to colRctNo;
            ' cell 0 is not set.
            For index = 0 To dt.Rows.Count - 1
                ' The index is read before Add because the added row takes the place of the grid's
                ' new-row placeholder, so it gets that index.
                Dim row As Integer = dgviewspare.NewRowIndex
                dgviewspare.Rows.Add()
                dgviewspare.Rows(row).Cells(1).Value = dt.Rows(index).Item(0)
                dgviewspare.Rows(row).Cells(2).Value = dt.Rows(index).Item(1)
                dgviewspare.Rows(row).Cells(3).Value = dt.Rows(index).Item(2)
                dgviewspare.Rows(row).Cells(4).Value = dt.Rows(index).Item(3)
                dgviewspare.Rows(row).Cells(5).Value = dt.Rows(index).Item(4)
                dgviewspare.Rows(row).Cells(6).Value = dt.Rows(index).Item(5)
                dgviewspare.Rows(row).Cells(7).Value = dt.Rows(index).Item(6)
                dgviewspare.Rows(row).Cells(8).Value = dt.Rows(index).Item(7)
                dgviewspare.Rows(row).Cells(9).Value = dt.Rows(index).Item(8)
                dgviewspare.Rows(row).Cells(10).Value = dt.Rows(index).Item(9)
                dgviewspare.Rows(row).Cells(11).Value = dt.Rows(index).Item(10)
                ' Rows whose twelfth column equals the string 01-jan-1900 show Nill instead of
                ' that date.
                If dt.Rows(index).Item(11) = "01-jan-1900" Then
                    dgviewspare.Rows(row).Cells(12).Value = "Nill"
                Else
                    dgviewspare.Rows(row).Cells(12).Value = dt.Rows(index).Item(11)
                End If
                dgviewspare.Rows(row).Cells(13).Value = dt.Rows(index).Item(12)
                dgviewspare.Rows(row).Cells(14).Value = dt.Rows(index).Item(13)
                dgviewspare.Rows(row).Cells(15).Value = dt.Rows(index).Item(14)
                dgviewspare.Rows(row).Cells(16).Value = dt.Rows(index).Item(15)
                dgviewspare.Rows(row).Cells("colRctNo").Value = dt.Rows(index).Item(16)


            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    Sub loadreportformodify()
        Dim row As Integer
        Try
            Dim dt As New DataTable
            dt.Rows.Clear()
            ' The grid is cleared before the lookup, so it stays empty when the complaint is not
            ' found.
            dgviewspare.Rows.Clear()
            dt = se.loadreportformodify(txtComplaintRegno.Text.Trim)
            If dt.Rows.Count <= 0 Then
                MsgBox("Such compaint does not exist")
                Return
            End If
            For index As Integer = 0 To dt.Rows.Count - 1
                ' Column 16 is a completion flag. The first row flagged no stops the fill, and
                ' rows already added stay in the grid.
                Dim cmplt As String = dt.Rows(index).Item(16)
                If cmplt = "no" Then
                    MsgBox("The complaint does not completed")
                    Return
                End If
                row = dgviewspare.NewRowIndex
                dgviewspare.Rows.Add()
                dgviewspare.Rows(row).Cells(1).Value = dt.Rows(index).Item(0)
                dgviewspare.Rows(row).Cells(2).Value = dt.Rows(index).Item(1)
                dgviewspare.Rows(row).Cells(3).Value = dt.Rows(index).Item(2)
                dgviewspare.Rows(row).Cells(4).Value = dt.Rows(index).Item(3)
                dgviewspare.Rows(row).Cells(5).Value = dt.Rows(index).Item(4)
                dgviewspare.Rows(row).Cells(6).Value = dt.Rows(index).Item(5)
                dgviewspare.Rows(row).Cells(7).Value = dt.Rows(index).Item(6)
                dgviewspare.Rows(row).Cells(8).Value = dt.Rows(index).Item(7)
                dgviewspare.Rows(row).Cells(9).Value = dt.Rows(index).Item(8)
                dgviewspare.Rows(row).Cells(10).Value = dt.Rows(index).Item(9)
                dgviewspare.Rows(row).Cells(11).Value = dt.Rows(index).Item(10)
                If dt.Rows(index).Item(11) = "01-jan-1900" Then
                    dgviewspare.Rows(row).Cells(12).Value = "Nill"
                Else
                    dgviewspare.Rows(row).Cells(12).Value = dt.Rows(index).Item(11)
                End If
                dgviewspare.Rows(row).Cells(13).Value = dt.Rows(index).Item(12)
                dgviewspare.Rows(row).Cells(14).Value = dt.Rows(index).Item(13)
                dgviewspare.Rows(row).Cells(15).Value = dt.Rows(index).Item(14)
                dgviewspare.Rows(row).Cells(16).Value = dt.Rows(index).Item(15)
                ' lblEngg, the service master load and the read-only lock are repeated for every
                ' row, so the last row's engineer is the one shown.
                lblEngg.Text = dt.Rows(index).Item(1)
                loadservicemaster(txtComplaintRegno.Text.Trim)
                txtComplaintRegno.ReadOnly = True
            Next
            ' Locks the grid and opens the service charge only after every row passed the
            ' completion check.
            dgviewspare.Enabled = False
            txtservicecharge.Enabled = True

            ' row holds the last added index, for example 2 after three rows, so lblsno takes
            ' column 1 of the final row.
            lblsno.Text = dgviewspare.Rows(row).Cells(1).Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#Region "Auto Complete Panchayath"
    ''' <summary>
    ''' Replaces the panchayath box's suggestions with the fetched collection and suggests as the
    ''' user types.
    ''' </summary>
    Sub autocompletepanchayath()
        Dim dt As New AutoCompleteStringCollection
        dt = se.autocompletepanchayath()
        txtpanchayath.AutoCompleteCustomSource = dt
        txtpanchayath.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txtpanchayath.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub
#End Region

#Region "Key Down Events"


    ''' <summary>
    ''' Enter on yes moves to category selection, while Enter on no jumps to the service charge.
    ''' </summary>
    Private Sub rbyes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbyes.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbCategory.Focus()
        End If


    End Sub
    Private Sub rbno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtservicecharge.Focus()
        End If
    End Sub

    Private Sub txtservicecharge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtservicecharge.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Val reads only the leading number and gives 0 for text, so 150 and 50 make 200, and
            ' abc and 50 make 50.
            txttotalamount.Text = Val(txtservicecharge.Text) + Val(txtverification.Text)
            txtverification.Focus()
        End If
        ' Escape steps back to txtlmoregion without recalculating the total.
        If e.KeyCode = Keys.Escape Then
            txtlmoregion.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the completed button; it does not press it.
    ''' </summary>
    Private Sub txttotalamount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttotalamount.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntcompleted.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            txtservicecharge.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the barcode box, Escape goes back to the subcategory.
    ''' </summary>
    Private Sub cmbspare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbspare.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbobcode.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbSubcategory.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the add button, Escape goes back to the spare list.
    ''' </summary>
    Private Sub txtquantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtquantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            bntadd.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            cmbspare.Focus()
        End If
    End Sub

#End Region


End Class
