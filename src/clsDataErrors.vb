' Checks whether records already exist before saving, editing or deleting. Each check builds a
' select on a column and table given by the caller, binds the search values as parameters, and
' returns True if any row comes back. All queries share one SqlConnection built from
' connectionclass's dupconstr. Each check opens it when it is closed and closes it afterwards, so
' calls on one instance must not overlap. ErrorType turns two code strings into message text.
Imports System.Data.SqlClient
Public Class clsDataErrors
    Private con As New connectionclass
    Private con1 As New SqlConnection(con.dupconstr)
    Dim trans As SqlTransaction
    ''' <summary>
    ''' The codes are compared as plain strings, so "&amp;H5" matches only that exact text and never
    ''' the number 5.
    ''' </summary>
    Function ErrorType(ByVal ErrCode As String) As String
        If ErrCode = "5" Then
            Return " Transaction Exist !!!"
        ElseIf ErrCode = "&H5" Then
            Return " Already Exist !!!"
        End If
    End Function

    ''' <summary>
    ''' Column and table names are pasted into the SQL text, while the values are bound as
    ''' parameters. With NextFld empty, only fldname is matched; otherwise both columns must match.
    ''' For example, fldname "code", find "A1", NextFld "type" and SecondWhrPart "S" finds rows
    ''' where code is 'A1' and type is 'S'.
    ''' </summary>
    Function IsAlreadyExist(ByVal fldname As String, ByVal tablename As String, ByVal find As String, Optional ByVal NextFld As String = "", Optional ByVal SecondWhrPart As String = "") As Boolean
        ' This stays False if an exception is caught, so a failed query reads the same as "not
        ' found".
        IsAlreadyExist = False
        Try
            ' The connection is opened only when it is closed, because opening an already open
            ' SqlConnection throws.
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            If NextFld <> "" Then 'If Nextfield Not =Nothing then execute this command'
                cmd = New SqlCommand("select " & fldname & " from " & tablename & " where " & fldname & "=@fldname and " & NextFld & "=@fldName1", con1, trans)
                cmd.Parameters.Add("@fldname", SqlDbType.VarChar, 550).Value = find
                cmd.Parameters.Add("@fldname1", SqlDbType.VarChar, 550).Value = SecondWhrPart
                dr = cmd.ExecuteReader
            Else
                Dim CMD1 As New SqlCommand("select " & fldname & " from " & tablename & " where " & fldname & "=@fldname", con1, trans)
                CMD1.Parameters.Add("@fldname", SqlDbType.VarChar, 550).Value = find
                dr = CMD1.ExecuteReader
            End If
            ' HasRows is checked without reading any row, so a single match is enough.
            If dr.HasRows Then
                IsAlreadyExist = True
            Else
                IsAlreadyExist = False
            End If
            con1.Close()
            dr.Close()
        Catch ex As Exception
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' If typ is "Integer", find is bound as Int and compared as a number. A non-numeric find then
    ''' fails when the command runs, the error is shown in a message box, and the result is False.
    ''' Any other typ binds find as VarChar.
    ''' </summary>
    Function TranExist(ByVal fldname As String, ByVal tablename As String, ByVal find As String, ByVal typ As String) As Boolean
        TranExist = False
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand("select " & fldname & " from " & tablename & " where " & fldname & "=@fldname", con1, trans)
            If typ = "Integer" Then
                cmd.Parameters.Add("@fldname", SqlDbType.Int).Value = find
            Else
                cmd.Parameters.Add("@fldname", SqlDbType.VarChar, 550).Value = find
            End If
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.HasRows Then
                TranExist = True
            Else
                TranExist = False
            End If
            con1.Close()
            dr.Close()
        Catch ex As Exception
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Does the same single-column text match as IsAlreadyExist when no second field is given.
    ''' </summary>
    Function IsPartyTranExist(ByVal fldname As String, ByVal tablename As String, ByVal find As String) As Boolean
        IsPartyTranExist = False
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand("select " & fldname & " from " & tablename & " where " & fldname & "=@fldname", con1, trans)
            cmd.Parameters.Add("@fldname", SqlDbType.VarChar, 550).Value = find
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.HasRows Then
                IsPartyTranExist = True
            Else
                IsPartyTranExist = False
            End If
            con1.Close()
            dr.Close()
        Catch ex As Exception
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the account's stored readonly flag as is. If no row matches, the result is False. If
    ''' several rows match, the last one read wins. There is no Catch, so errors reach the caller
    ''' once Finally has closed the reader and the connection.
    ''' </summary>
    Function RightToChangeOpening(ByVal acc_id As String) As Boolean
        If con1.State = ConnectionState.Closed Then
            con1.Open()
        End If
        ' DR starts as Nothing so that Finally can tell whether ExecuteReader ever returned a
        ' reader.
        Dim DR As SqlDataReader = Nothing
        Try
            Dim CMD As New SqlCommand("select readonly from acc_ledger where acc_id=@acc_id", con1)
            CMD.Parameters.Add("@acc_id", SqlDbType.VarChar, 550).Value = acc_id
            DR = CMD.ExecuteReader
            RightToChangeOpening = False
            While (DR.Read)
                RightToChangeOpening = DR(0)
            End While
        Finally
            If DR IsNot Nothing Then DR.Close()
            con1.Close()
        End Try
        Return RightToChangeOpening
    End Function
    ''' <summary>
    ''' Returns True when a voucher with a different refno already uses this cheque number for the
    ''' same bank. Leaving out the caller's own refno lets a voucher being edited keep its cheque.
    ''' For example, if cheque "100" for bank 2 is saved under refno "R1", checking R1 gives False
    ''' and checking R2 gives True. With no As clause, the result is an Object holding a Boolean.
    ''' </summary>
    Function IsDupCheque(ByVal cheqNo As String, ByVal RefNo As String, ByVal BankId As Integer)
        IsDupCheque = False
        Try
            If con1.State = ConnectionState.Closed Then
                con1.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand("select cheqno from voc_header where refno<>@refno and cheqNo=@cheqNo and bankID=@BankID", con1, trans)
            cmd.Parameters.Add("@cheqNo", SqlDbType.VarChar, 550).Value = cheqNo
            cmd.Parameters.Add("@refno", SqlDbType.VarChar, 550).Value = RefNo
            cmd.Parameters.Add("@BankID", SqlDbType.Int).Value = BankId
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.HasRows Then
                IsDupCheque = True
            Else
                IsDupCheque = False
            End If
            con1.Close()
            dr.Close()
        Catch ex As Exception
            con1.Close()
            MsgBox(ex.Message)
        End Try
    End Function

End Class
