' Loads a user's ID, password and permission flags from USERs into public fields for other code to
' read. It also reads the package value from company_master. Both queries use one SqlConnection
' built from connectionclass's dupconstr, which is opened when closed and closed after each query.
Imports System.Data.SqlClient
Public Class clsUserRights
    Private con As New connectionclass
    Private con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    Public Right_To_Add_Mst As Boolean
    Public Right_To_Mod_Mst As Boolean
    Public Right_To_Del_Mst As Boolean
    Public Right_To_Add_Trn As Boolean
    Public Right_To_Mod_Trn As Boolean
    Public Right_To_Del_Trn As Boolean
    Public Right_To_Admin As Boolean
    Public Right_View_ShortCuts As Boolean
    Public UserID As Integer
    Public UserName As String
    Public UserPassword As String
    ''' <summary>
    ''' The fields are filled only when a row matches. For an unknown user they keep their old
    ''' values, and the function returns its default of False. If several rows match, the last one
    ''' wins. UserName takes the argument, not the stored column. Errors show a critical message box
    ''' and return False.
    ''' </summary>
    Function SetUserRights(ByVal User_Name As String) As Boolean
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim CMD As New SqlCommand("SELECT userid,username,password,RIGHT_MST_ADD,RIGHT_MST_MOD,RIGHT_MST_DEL,RIGHT_TRN_ADD,RIGHT_TRN_MOD,RIGHT_TRN_DEL,ADMIN,View_shortCut FROM USERs where UserName=@User_Name", con1)
            CMD.Parameters.Add("@User_Name", SqlDbType.VarChar, 550).Value = User_Name
            Dim DR As SqlDataReader = CMD.ExecuteReader
            While (DR.Read)
                UserID = DR(0)
                UserName = User_Name
                UserPassword = DR(2)
                Right_To_Add_Mst = DR(3)
                Right_To_Mod_Mst = DR(4)
                Right_To_Del_Mst = DR(5)
                Right_To_Add_Trn = DR(6)
                Right_To_Mod_Trn = DR(7)
                Right_To_Del_Trn = DR(8)
                Right_To_Admin = DR(9)
                Right_View_ShortCuts = DR(10)
                SetUserRights = True
            End While
            con1.Close()
        Catch ex As Exception
            MsgBox("Error Due to " + ex.Message + " on function SetUserRights", MsgBoxStyle.Critical)
            con1.Close()
        End Try
    End Function
    Public Function TypofPackage() As String
        Dim dt As New DataTable
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        ' Only the first row's package is used. With no rows, pac stays Nothing and Nothing is
        ' returned. A value that can't convert to String, such as DBNull, is ignored by the empty
        ' Catch, and Nothing is returned.
        Dim da As New SqlDataAdapter("select package from company_master", con1)
        da.Fill(dt)
        con1.Close()
        Dim pac As String
        If dt.Rows.Count > 0 Then
            Try
                pac = dt.Rows(0).Item(0)
            Catch ex As Exception
            End Try
        End If
        Return pac
    End Function

End Class
