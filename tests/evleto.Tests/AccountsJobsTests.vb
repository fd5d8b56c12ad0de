''' <summary>
''' Issue 14, final accounts (jobs.md §6.10) from master1's Accounts menu, after a purchase, the opening cash and the
''' bank account: trial balance, profit and loss account and balance sheet each balance and print.
''' </summary>
<Collection("program")>
Public Class AccountsJobsTests
    Inherits JobsTest

    Public Sub New()
        Jobs()
        If CInt(Scalar("select count(*) from mechine_purchase_master")) = 0 Then Buy("AC1", "AC-1", "AC-2")
    End Sub

    ''' <summary>The two totals the statement shows under its underlines.</summary>
    Private Shared Function Totals(grid As DataGridView, debit As String, credit As String) As Double()
        Dim r = grid.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(debit).Value & "").StartsWith("___")).Index + 1
        Return {CDbl(grid.Rows(r).Cells(debit).Value), CDbl(grid.Rows(r).Cells(credit).Value)}
    End Function

    ''' <summary>The pictures PowerPacks' PrintForm has taken (other runs may add theirs to the same folder).</summary>
    Private Shared Function Prints() As Integer
        Dim dir = If(Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR"), IO.Path.Combine(IO.Path.GetTempPath(), "prints"))
        Return If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.png").Length, 0)
    End Function

    <Fact>
    Public Sub J83_TrialBalanceBalancesAndPrints()
        Act(Sub()
                   Menu(F.master1.TrialBalanceToolStripMenuItem)
                   With F.TrialBalanceOld
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.True(t(0) > 0)
                       Assert.Equal(t(0), t(1))
                       Assert.True(CDbl(.dgv.Rows(RowOf(.dgv, "colParticulers", "Purchase")).Cells("colDebit").Value) > 0)
                       Idle()
                       .btnPrint.PerformClick()
                       .Close()
                   End With
                   Assert.True(F.PrintPriview.Visible)
                   F.PrintPriview.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub J84_ProfitAndLossBalancesAndPrints()
        Dim before = Prints()
        Act(Sub()
                   Menu(F.master1.ProfitAndLossAccountsToolStripMenuItem)
                   With F.ProfitAndLossAccount
                       Idle()
                       .bntSearch.PerformClick()
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.True(t(0) > 0)
                       Assert.Equal(t(0), t(1))
                       .btnPrint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.True(Prints() > before)
    End Sub

    <Fact>
    Public Sub J86_BalanceSheetBalancesAndPrints()
        Dim before = Prints()
        Act(Sub()
                   Menu(F.master1.BalanceSheetToolStripMenuItem)
                   With F.BalanceSheetOld
                       Idle()
                       .bntSearch.PerformClick()
                       Dim t = Totals(.dgv, "colDebit", "colCredit")
                       Assert.Equal(t(0), t(1))
                       Assert.Equal(CDbl(Scalar("select cashinhand from cashstatus where status=0")), CDbl(.dgv.Rows(RowOf(.dgv, "colAsset", "Cash In hand")).Cells("colCredit").Value))
                       .btnPrint.PerformClick()
                       .Close()
                   End With
               End Sub)
        Assert.True(Prints() > before)
    End Sub
End Class
