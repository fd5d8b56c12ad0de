' Edits one company profile record stored in the companyprofile table. Loading the form fills the
' text boxes from the table and then loads the signed-in user's rights. Save checks those rights
' and the required fields, then updates the existing row or inserts a new one inside a
' transaction, and reloads the boxes afterwards. SaveEntry opens and closes the shared con1
' connection and the trans transaction itself, while ShowEntry runs its query through con.sqlcon.
' Enter and Escape move focus forward and backward between controls.
Imports System.Data.SqlClient
Imports System.Windows.Forms.KeyEventArgs
Public Class CompanyProfile
    Dim con As New connectionclass
    ''' <summary>
    ''' Separate connection built from con.dupconstr, which SaveEntry opens and closes on each save.
    ''' </summary>
    Dim con1 As New SqlConnection(con.dupconstr)
    ''' <summary>
    ''' Holds the transaction most recently started by SaveEntry; it is Nothing until the first
    ''' save.
    ''' </summary>
    Dim trans As SqlTransaction
    ''' <summary>
    ''' Filled in Load from the user name shown on Master1, and read by the Save handler.
    ''' </summary>
    Dim User As New clsUserRights
    ''' <summary>
    ''' The rights check runs only while the button caption is "&amp;Save". An admin passes whatever
    ''' the add right says. A non-admin needs Right_To_Add_Mst.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If BtnSave.Text = "&Save" Then
            If User.Right_To_Admin = False Then
                If User.Right_To_Add_Mst = False Then
                    MsgBox("You Have No Right To Save This Master", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        End If
        ' ValidateCntls returns True for bad input, so True here means the entry is refused.
        If ValidateCntls() Then
            MsgBox("Incomplete or invalid information", MsgBoxStyle.Critical)
        Else
            Dim strMsg As Boolean
            strMsg = SaveEntry()
            If strMsg = True Then
                MsgBox("Details added successfully", MsgBoxStyle.Information)
                ' Reloading shows the values as they were stored: trimmed, and upper-cased where
                ' SaveEntry does that.
                ShowEntry()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True after a commit. On any exception it returns False after showing the message and
    ''' rolling back. The first query only decides between the update and the insert.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Try
            If con1.State() = ConnectionState.Closed Then con1.Open()
            Dim cmdchk As SqlCommand
            cmdchk = New SqlCommand("select * from companyprofile ", con1, trans)
            Dim dtr As SqlDataReader
            dtr = cmdchk.ExecuteReader()
            Dim hasrowsCo As Boolean = dtr.HasRows()
            ' Only HasRows is needed. Closing the reader and cycling the connection means no open
            ' reader is left on the connection when the transaction and the write command start.
            dtr.Close()
            con1.Close()
            If con1.State() = ConnectionState.Closed Then
                con1.Open()
            End If
            trans = con1.BeginTransaction()
            ' The update only touches the row whose id is -1. Any row with another id is left as
            ' it is.
            If hasrowsCo Then
                Dim cmd As SqlCommand
                cmd = New SqlCommand("update companyprofile set cmpName=@cmpName, address1=@address1,address2=@address2,address3=@address3,  phnno1=@phnno1,phnno2=@phnno2,Mob1=@Mob1,Mob2=@Mob2,email1=@email1,email2=@email2,  dl1=@dl1,dl2=@dl2,tin=@tin,PrintName=@PrintName where id=-1", con1, trans)
                ' Name, address lines and print name are trimmed and upper-cased. Phones, mobiles,
                ' emails and DL fields are only trimmed, and tin is stored exactly as typed.
                cmd.Parameters.Add("@cmpName", SqlDbType.VarChar, 550).Value = txtCmpName.Text.Trim.ToUpper
                cmd.Parameters.Add("@address1", SqlDbType.VarChar, 550).Value = txtAddress1.Text.Trim.ToUpper
                cmd.Parameters.Add("@address2", SqlDbType.VarChar, 550).Value = txtAddress2.Text.Trim.ToUpper
                cmd.Parameters.Add("@address3", SqlDbType.VarChar, 550).Value = txtAddress3.Text.Trim.ToUpper
                cmd.Parameters.Add("@Phnno1", SqlDbType.VarChar, 550).Value = txtPhnNo1.Text.Trim
                cmd.Parameters.Add("@Phnno2", SqlDbType.VarChar, 550).Value = txtPhnNo2.Text.Trim
                cmd.Parameters.Add("@mob1", SqlDbType.VarChar, 550).Value = txtMob1.Text.Trim
                cmd.Parameters.Add("@mob2", SqlDbType.VarChar, 550).Value = txtMob2.Text.Trim
                cmd.Parameters.Add("@email1", SqlDbType.VarChar, 550).Value = txtEmail1.Text.Trim
                cmd.Parameters.Add("@email2", SqlDbType.VarChar, 550).Value = txtEmail2.Text.Trim
                cmd.Parameters.Add("@dl1", SqlDbType.VarChar, 550).Value = txtDl1.Text.Trim
                cmd.Parameters.Add("@dl2", SqlDbType.VarChar, 550).Value = txtDL2.Text.Trim
                cmd.Parameters.Add("@tin", SqlDbType.VarChar, 550).Value = TxtTin.Text
                cmd.Parameters.Add("@printname", SqlDbType.VarChar, 550).Value = txtPrintName.Text.Trim.ToUpper
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As SqlCommand
                cmd = New SqlCommand("INSERT INTO companyprofile(cmpName,address1,address2 , address3, phnno1,phnno2,Mob1,Mob2,email1,email2,dl1,dl2,tin,PrintName) VALUES  (@cmpName,@address1,@address2,@address3,@phnno1,@phnno2,@Mob1,@Mob2,@email1,@email2,@dl1,@dl2,@tin,@PrintName)", con1, trans)
                cmd.Parameters.Add("@cmpName", SqlDbType.VarChar, 550).Value = txtCmpName.Text.Trim.ToUpper
                cmd.Parameters.Add("@address1", SqlDbType.VarChar, 550).Value = txtAddress1.Text.Trim.ToUpper
                cmd.Parameters.Add("@address2", SqlDbType.VarChar, 550).Value = txtAddress2.Text.Trim.ToUpper
                cmd.Parameters.Add("@address3", SqlDbType.VarChar, 550).Value = txtAddress3.Text.Trim.ToUpper
                cmd.Parameters.Add("@Phnno1", SqlDbType.VarChar, 550).Value = txtPhnNo1.Text.Trim
                cmd.Parameters.Add("@Phnno2", SqlDbType.VarChar, 550).Value = txtPhnNo2.Text.Trim
                cmd.Parameters.Add("@mob1", SqlDbType.VarChar, 550).Value = txtMob1.Text.Trim
                cmd.Parameters.Add("@mob2", SqlDbType.VarChar, 550).Value = txtMob2.Text.Trim
                cmd.Parameters.Add("@email1", SqlDbType.VarChar, 550).Value = txtEmail1.Text.Trim
                cmd.Parameters.Add("@email2", SqlDbType.VarChar, 550).Value = txtEmail2.Text.Trim
                cmd.Parameters.Add("@dl1", SqlDbType.VarChar, 550).Value = txtDl1.Text.Trim
                cmd.Parameters.Add("@dl2", SqlDbType.VarChar, 550).Value = txtDL2.Text.Trim
                cmd.Parameters.Add("@tin", SqlDbType.VarChar, 550).Value = TxtTin.Text
                cmd.Parameters.Add("@printname", SqlDbType.VarChar, 550).Value = txtPrintName.Text.Trim.ToUpper
                cmd.ExecuteNonQuery()
            End If
            trans.Commit()
            con1.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' After a commit or rollback, SqlTransaction.Connection becomes Nothing. This check
            ' therefore rolls back only a transaction that is still pending, and it skips the case
            ' where the failure came before BeginTransaction.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            con1.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when any required field is blank after trimming: company name, the three
    ''' address lines, or the first phone number. For example, an Address3 of "   " trims to "" and
    ''' makes the result True.
    ''' </summary>
    Private Function ValidateCntls() As Boolean
        If txtCmpName.Text.Trim() = "" Or txtAddress1.Text.Trim() = "" Or txtAddress2.Text.Trim() = "" Or txtAddress3.Text.Trim() = "" Or txtPhnNo1.Text.Trim() = "" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Every row returned is copied into the boxes in turn, so if there are several rows the last
    ''' one read is what stays on screen.
    ''' </summary>
    Private Function ShowEntry()
        Try
            If con1.State() = ConnectionState.Open Then
                con1.Close()
            End If
            con1.Open()
            Dim cmd As SqlCommand
            cmd = New SqlCommand("select cmpname,address1,address2,address3,phnno1,phnno2,mob1,mob2,email1,email2,dl1,dl2,tin,printname from companyprofile ", con.sqlcon)
            Dim rss As SqlDataReader
            rss = cmd.ExecuteReader()
            While rss.Read()
                ' A NULL column cannot be converted to text. It raises an exception, the catch
                ' shows the message, and the boxes after that column keep their old values.
                txtCmpName.Text = rss(0)
                txtAddress1.Text = rss(1)
                txtAddress2.Text = rss(2)
                txtAddress3.Text = rss(3)
                txtPhnNo1.Text = rss(4)
                txtPhnNo2.Text = rss(5)
                txtMob1.Text = rss(6)
                txtMob2.Text = rss(7)
                txtEmail1.Text = rss(8)
                txtEmail2.Text = rss(9)
                txtDl1.Text = rss(10)
                txtDL2.Text = rss(11)
                TxtTin.Text = rss(12)
                txtPrintName.Text = rss(13)
            End While
            rss.Close()
            con1.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

    ''' <summary>
    ''' Enter sends Tab to move to the next control, and Escape sends Shift+Tab to move to the
    ''' previous one.
    ''' </summary>
    Private Sub CompanyProfile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            SendKeys.Send("+{tab}")
        End If
    End Sub

    Private Sub CompanyProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loads the stored profile before the rights are set, so the form shows the data even
        ' though Save has not yet been checked.
        ShowEntry()
        User.SetUserRights(Master1.lblUser.Text)
        Dim strPath As String
        strPath = My.Application.Info.DirectoryPath
        ' The logo is expected as CmpLogo.Jpg in the application's own folder. The PictureBox
        ' loads it from this path.
        Me.PictureBox1.ImageLocation = strPath & "\CmpLogo.Jpg"
        SetImages()

    End Sub

    ''' <summary>
    ''' Closes without saving, so any edits not yet saved are discarded.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    Private Sub SetImages()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
  
    Private Sub txtEmail2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail2.TextChanged

    End Sub
End Class
