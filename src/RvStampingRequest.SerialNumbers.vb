' Handles serial-number entry on the stamping request form. A checkbox switches between picking
' one serial from a combo box and typing a start and end serial in an expandable panel. Enter and
' Escape move focus along checkbox, start serial, end serial and collected amount. Picking a model
' fills the limit labels and the fee and class boxes. Database helpers check whether a serial is
' already stamped, read or bump the counter in machineid, and find a machine_id in
' stamping_details, then customer_records.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class RvStampingRequest
    Inherits System.Windows.Forms.Form

    Dim st As New stampingclass
    Dim se As New machinesalesentryclass

    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cboModel As System.Windows.Forms.ComboBox
    Friend WithEvents txtclass As System.Windows.Forms.TextBox
    Friend WithEvents txtFees As System.Windows.Forms.TextBox
    Friend WithEvents lblsensitive As System.Windows.Forms.Label
    Friend WithEvents lblmax As System.Windows.Forms.Label
    Friend WithEvents lblmin As System.Windows.Forms.Label
    Friend WithEvents txtCollectAmt As System.Windows.Forms.TextBox
    Friend WithEvents ExpCtrl As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents txtESlno As System.Windows.Forms.TextBox
    Friend WithEvents txtSSlno As System.Windows.Forms.TextBox
    Friend WithEvents chkIsNumeric As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Copies every item of al into a new AutoCompleteStringCollection and attaches it to TxtBox as
    ''' a custom source with SuggestAppend, so matches are offered and completed inline while the
    ''' user types.
    ''' </summary>
    Private Function AutoCompleteFeilds(ByVal feildname As String, ByVal TxtBox As TextBox)
        Dim dt As New DataTable
        Dim al As ArrayList
        al = New ArrayList
        If btnSubmit.Enabled = True Then

        Else


        End If

        Dim acsc As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        acsc.Clear()
        Dim i As Integer
        Try

            For i = 0 To al.Count - 1
                acsc.Add(al.Item(i))
            Next

        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try
        TxtBox.AutoCompleteCustomSource = acsc
        TxtBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Function
    ''' <summary>
    ''' Checked shows the range panel already expanded and hides the single-serial combo, and
    ''' unchecked does the reverse. Both range boxes are cleared either way, so numbers typed in one
    ''' mode do not carry into the other.
    ''' </summary>
    Private Sub chkIsNumeric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkIsNumeric.Checked = False Then
            ExpCtrl.Visible = False
            cbomeSlno.Visible = True

        Else

            cbomeSlno.Visible = False
            ExpCtrl.Expanded = True
            ExpCtrl.Visible = True

        End If
        txtESlno.Clear()
        txtSSlno.Clear()
    End Sub

    Private Sub txtSSlno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Enter moves forward to the end serial and Escape back to the checkbox, as one step of the
    ''' keyboard chain through the range fields.
    ''' </summary>
    Private Sub txtSSlno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            txtESlno.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            chkIsNumeric.Focus()
        End If

    End Sub

    Private Sub txtSSlno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtESlno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtESlno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            txtCollectAmt.Focus()
            ' Collapsing the panel once the end serial is confirmed gives the space back to the
            ' rest of the form.
            ExpCtrl.Expanded = False

        ElseIf e.KeyCode = Keys.Escape Then
            txtSSlno.Focus()

        End If
    End Sub

    Private Sub txtESlno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtCollectAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter applies the same visibility switch as chkIsNumeric_CheckedChanged and also moves focus
    ''' into the field that became visible. Unlike CheckedChanged, it leaves the range text boxes
    ''' untouched.
    ''' </summary>
    Private Sub chkIsNumeric_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            If chkIsNumeric.Checked = False Then
                ExpCtrl.Visible = False
                cbomeSlno.Focus()
                cbomeSlno.Visible = True

            Else

                cbomeSlno.Visible = False
                ExpCtrl.Expanded = True
                ExpCtrl.Visible = True
                txtSSlno.Focus()

            End If
        End If
    End Sub

    Private Sub txtclass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtFees_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Builds an inclusive list of serials, so 101 to 104 yields 101, 102, 103 and 104 as Long
    ''' values. When StartNo is greater than EndNo, the step-1 loop does not run and the list comes
    ''' back empty.
    ''' </summary>
    Private Function AddSlNos(ByVal StartNo As Long, ByVal EndNo As Long) As ArrayList
        Dim CurNo As Long
        Dim List As New ArrayList
        List.Clear()
        For CurNo = StartNo To EndNo
            List.Add(CurNo)
        Next
        Return List
    End Function
    ''' <summary>
    ''' True when at least one stampingrequest row matches make, model and serial with stampstatus
    ''' 1. On any exception the message is shown and False is returned.
    ''' </summary>
    Private Function IsStamped(ByVal Company As String, ByVal Model As String, ByVal MeSlNo As String) As Boolean

        Dim ret As Boolean = False
        Try
            ' con1 is opened only if it is closed, so a connection the caller already holds open
            ' is reused rather than reopened.
            If con1.State = ConnectionState.Closed Then con1.Open()


            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(" select meslno from stampingrequest where make=@company and model=@model and meslno=@meslno and stampstatus=1 ", con1)
            da.SelectCommand.Parameters.Add("@Company", SqlDbType.VarChar, 500).Value = Company
            da.SelectCommand.Parameters.Add("@Model", SqlDbType.VarChar, 500).Value = Model
            da.SelectCommand.Parameters.Add("@MeSlNo", SqlDbType.VarChar, 500).Value = MeSlNo
            da.Fill(dt)


            If dt.Rows.Count > 0 Then
                ret = True
            Else
                ret = False
            End If

            con1.Close()

        Catch ex As Exception

            MsgBox(ex.Message)

        Finally
            ' The Finally block closes con1 on the error path as well, so after this call con1 is
            ' closed whatever its state was before.
            con1.Close()
        End Try
        Return ret

    End Function
    Private Function IsDup(ByVal Company As String, ByVal Model As String, ByVal SlNo As String) As Boolean


    End Function

    ''' <summary>
    ''' Runs on every text change of the model box. Company and model are trimmed and upper-cased so
    ''' each lookup sees the same key form.
    ''' </summary>
    Private Sub cboModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModel.TextChanged
        lblmin.Text = se.Fetchminvalue(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        lblmax.Text = se.Fetchmaxvalue(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        lblsensitive.Text = se.Fetchsensitivity(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        Dim dt As New DataTable
        dt = st.fetchstampcharge(cboCompany.Text.Trim.ToUpper, cboModel.Text.Trim.ToUpper)
        ' Only the first row is used. If its fee column is DBNull, the fee and class boxes keep
        ' the previous model's values.
        If dt.Rows.Count > 0 Then

            If IsDBNull(dt.Rows(0).Item(0)) = False Then
                ' Rounds the fee to two places, e.g. 1234.567 becomes 1234.57.
                txtFees.Text = Math.Round(dt.Rows(0).Item(0), 2)
                txtclass.Text = dt.Rows(0).Item(1)
            End If
        End If
    End Sub

    Private Function UpdateMachineID() As Integer
        ' Increments no in every row of machineid inside the trans transaction, so con1 has to be
        ' open with trans begun before this runs.
        Dim cmdserno As New SqlCommand("update machineid set no=no+1 ", con1, trans)
        Dim i As Integer = cmdserno.ExecuteNonQuery()

    End Function
    Private Function GenerateMachineID() As Integer
        Dim cmdserno As New SqlCommand("select no from machineid  ", con.dupcon())

        ' A DBNull counter value is treated as 1.
        Dim id As Integer = IIf(IsDBNull(cmdserno.ExecuteScalar) = False, cmdserno.ExecuteScalar, 1)

        Return id


    End Function
    ''' <summary>
    ''' Searches stamping_details first, then customer_records, for a machine_id with status 0
    ''' matching company, model and serial.
    ''' </summary>
    Public Function FetchMachineID(ByVal company As String, ByVal model As String, _
                                    ByVal slno As String) As String
        Dim id As String

        Dim SerCmd As New SqlCommand("select machine_id from stamping_details where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon())
        SerCmd.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
        SerCmd.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
        SerCmd.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno

        Dim id_reader As SqlDataReader = SerCmd.ExecuteReader()

        ' When several rows match, each read overwrites id, so the last row returned wins.
        While id_reader.Read
            id = id_reader.Item(0)

        End While
        id_reader.Close()
        ' An empty result from stamping_details triggers the same query against customer_records,
        ' with the same last-row-wins rule.
        If id = "" Then
            Dim SerCmd1 As New SqlCommand("select machine_id from customer_records where status=0 and company=@COMPANY and model=@model and status=0 and meslno=@slno", con.sqlcon())
            SerCmd1.Parameters.Add("@company", SqlDbType.VarChar, 500).Value = company
            SerCmd1.Parameters.Add("@model", SqlDbType.VarChar, 500).Value = model
            SerCmd1.Parameters.Add("@slno", SqlDbType.VarChar, 500).Value = slno

            Dim id_reader1 As SqlDataReader = SerCmd1.ExecuteReader()

            While id_reader1.Read
                id = id_reader1.Item(0)

            End While
            id_reader1.Close()
        End If
        Return id
    End Function


End Class
