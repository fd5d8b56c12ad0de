' Launcher form that opens one of two module forms, master1 or master2, picked by the rb1 and rb2
' radio buttons, through btngo or the Enter key. It copies its lblUser text to the target form and
' hands it to clsUserRights.SetUserRights. For the "setupadmin" privilage, it hides master1's
' menus down to four levels, then re-shows a fixed set of setup items. Disposing this form ends
' the application.
Imports System.Data.SqlClient
Public Class master
    ''' <summary>
    ''' Set from outside this form and read only by btngo_Click, which checks it for the exact value
    ''' "setupadmin".
    ''' </summary>
    Public privilage As String
    Dim con As New connectionclass
    Dim con1 As New SqlClient.SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Dim user As New clsUserRights
    Private Sub rb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb1.KeyDown
        ' Enter opens the module through the same path as btngo, including Main and the
        ' setupadmin menu rule.
        If e.KeyCode = Keys.Enter Then
            rb1.Checked = True
            btngo_Click(btngo, EventArgs.Empty)
        End If
    End Sub
    Private Sub rb2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rb2.KeyDown
        ' Unlike the btngo path, Enter here shows master2 without calling its Main and without
        ' hiding master1.
        If e.KeyCode = Keys.Enter Then
            master2.lblUser.Text = lblUser.Text
            user.SetUserRights(lblUser.Text)
            master2.Show()
        End If
    End Sub
    ''' <summary>
    ''' End stops the whole process, so master1 and master2 close along with this form.
    ''' </summary>
    Private Sub master_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        End
    End Sub

    Private Sub master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default choice, so btngo opens master1 if the user changes nothing.
        rb1.Checked = True
    End Sub

    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        ' Focus moves to btngo so the next Enter presses it.
        btngo.Focus()
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        btngo.Focus()
    End Sub

    Private Sub btngo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngo.Click
        If rb1.Checked = True Then
            master2.lblUser.Text = lblUser.Text
            master1.lblUser.Text = lblUser.Text
            master2.Hide()
            ' Main runs on each open, before Show.
            master1.Main()
            master1.Show()
            If privilage = "setupadmin" Then
                ' The loop variables are typed ToolStripMenuItem, so any other item type, such as
                ' a separator, fails the cast. The empty Catch then stops the hiding at that item
                ' without an error.
                Try
                    For Each objmenutemp As ToolStripMenuItem In master1.MenuStrip1.Items
                        objmenutemp.Visible = False
                        For Each objsubmenu As ToolStripMenuItem In objmenutemp.DropDown.Items
                            objsubmenu.Visible = False
                            For Each objMenuitemChild As ToolStripMenuItem In objsubmenu.DropDown.Items
                                objMenuitemChild.Visible = False
                                For Each objChildSub As ToolStripMenuItem In objMenuitemChild.DropDown.Items
                                    objChildSub.Visible = False
                                Next
                            Next
                        Next
                    Next
                Catch ex As Exception

                End Try
                master1.SettingsToolStripMenuItem.Visible = True
                master1.OnlineRegisterationToolStripMenuItem.Visible = True
                master1.CompanyMasterToolStripMenuItem1.Visible = True
                master1.CompanySettingsToolStripMenuItem.Visible = True
                master1.FinancialYearSettiToolStripMenuItem.Visible = True
                master1.AlterDbTablesToolStripMenuItem.Visible = True
                master1.TransferDataToolStripMenuItem.Visible = True

            Else
                ' Other users lose only the Settings menu. All other items keep their current
                ' visibility.
                master1.SettingsToolStripMenuItem.Visible = False
            End If
        Else
            master1.Hide()
            master2.Main()
            master2.Show()
        End If
        ' Runs after either form has been shown.
        user.SetUserRights(lblUser.Text)


    End Sub
End Class
