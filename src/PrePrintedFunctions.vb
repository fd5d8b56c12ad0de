''' <summary>
''' Invoices on pre-printed stationery. The company's PrintName (companymaster) names the
''' stationery; each known name has its own Form 8 and Form 8B layouts in the print viewers.
''' </summary>
Public Class PrePrintedFunctions

    ''' <summary>
    ''' Shows the last saved bill (form8bilmaster) on the stationery layout of printName for
    ''' formType "Form 8" or "Form 8B". The viewer's own print is switched off (flag) so it shows
    ''' only this layout.
    ''' </summary>
    Public Sub SelectPrintFunctions(ByVal printName As String, ByVal formType As String)
        Select Case UCase(printName.Trim)
            Case "WELNORIO INDIA"
                If formType = "Form 8" Then
                    PrintWithOutBranch8Lazer.flag = True
                    PrintWithOutBranch8Lazer.PrintWelnorio_India_8()
                    PrintWithOutBranch8Lazer.Show()
                ElseIf formType = "Form 8B" Then
                    PrintWithOurBranch8bLazer.Flag = True
                    PrintWithOurBranch8bLazer.TrnType = ""
                    PrintWithOurBranch8bLazer.PrintWelnorio_India_8B()
                    PrintWithOurBranch8bLazer.Show()
                End If
        End Select
    End Sub
End Class
