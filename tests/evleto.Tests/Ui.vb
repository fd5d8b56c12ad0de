Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one UI thread (the program's default form instances live per thread), and closes the modal
''' message boxes the program shows, keeping their texts in Messages.
''' </summary>
Public Module Ui
    Private ReadOnly started As New ManualResetEvent(False)
    Private marshal As Control
    Private unhandled As Exception
    Private ReadOnly shown As New List(Of String)

    ''' <summary>The button that closes the message boxes (Yes answers the program's confirmations).</summary>
    Public Property Answer As DialogResult = DialogResult.Yes

    ''' <summary>The texts of the message boxes shown since the last Clear.</summary>
    Public ReadOnly Property Messages As List(Of String)
        Get
            SyncLock shown
                Return New List(Of String)(shown)
            End SyncLock
        End Get
    End Property

    Public Sub ClearMessages()
        SyncLock shown
            shown.Clear()
        End SyncLock
    End Sub

    ''' <summary>Runs the action on the UI thread and rethrows what it threw.</summary>
    Public Sub Run(action As Action)
        EnsureStarted()
        Dim failure As Exception = Nothing
        marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 evleto.My.MyApplication.UseShortDates()
                                                 action()
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                         End Sub))
        If failure Is Nothing Then failure = Interlocked.Exchange(unhandled, Nothing)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub EnsureStarted()
        SyncLock started
            If marshal IsNot Nothing Then Return
            Dim t As New Thread(AddressOf Loop_)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            started.WaitOne()
        End SyncLock
    End Sub

    Private Sub Loop_()
        ' An error the program leaves unhandled in its message loop fails the test that caused it.
        AddHandler Application.ThreadException, Sub(sender, e) unhandled = e.Exception
        marshal = New Control()
        marshal.CreateControl()
        Dim closer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        closer.Start()
        started.Set()
        Application.Run()
    End Sub

    ''' <summary>Closes every open message box, keeping its text.</summary>
    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            SyncLock shown
                shown.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
            End SyncLock
            f.DialogResult = Answer
            f.Close()
        Next
    End Sub
End Module
