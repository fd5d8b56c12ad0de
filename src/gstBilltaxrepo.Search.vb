' Handles the search button by picking, from Trn_Type and CheckBox1, which grid to fill and show,
' then shows only the print button for that grid.
Partial Public Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' Any Trn_Type other than "PUR" is treated as sales.
        If Trn_Type = "PUR" Then

            ' When checked, dgv1 holds the detailed report and Dgv is hidden.
            If CheckBox1.Checked = True Then
                dgv1.Visible = True
                Dgv.Visible = False
                PurchaseDetails(dgv1)
            Else

                Dgv.Visible = True
                dgv1.Visible = False
                Purchase()
            End If

        Else
            If CheckBox1.Checked = True Then
                Dgv.Visible = False
                dgv1.Visible = True
                SalesDetailed(dgv1)
            Else

                Sales()
                Dgv.Visible = True
                dgv1.Visible = False
                ' Sales reuse the purchase column, so its header is renamed after filling.
                Dgv.Columns("colPNo").HeaderText = "BNo"
                Label4.Text = "Customer :"
            End If

        End If


        ' btnpri1 goes with dgv1 and btnPrintNew with Dgv.
        If CheckBox1.Checked = True Then
            btnPrintNew.Visible = False
            btnpri1.Visible = True

        Else
            btnPrintNew.Visible = True
            btnpri1.Visible = False
        End If

    End Sub
End Class
