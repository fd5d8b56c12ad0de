' Builds a reorder view of stock: grid dgv1 lists every model with its counted quantity, and grid
' dgv2 repeats only the models whose quantity is at or below a threshold. All data comes from the
' shared machinesalesentryclass instance se, which supplies the company list, the model rows and a
' per-model quantity count. On load the threshold is fixed at 5 and all companies are shown. The
' search button rebuilds both grids using the typed reorder quantity and, unless "All" is chosen,
' only the selected company's models. Both handlers put result column 0 into grid cell 1 and
' column 1 into cell 0.
Imports System.Data.OleDb
Imports System.IO.File

Public Class Reorderlist
    Dim st As New machinestockclass
    Dim se As New machinesalesentryclass
    Private Sub Reorderlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DTable As New DataTable
        Dim ARR As New ArrayList
        ' The company box is filled first with "All" at index 0, so the default selection matches
        ' the search handler's "All" test.
        cboCompany.Items.Clear()
        cboCompany.Items.Add("All")
        ARR = se.LoadCompanyforpricelist
        For i As Integer = 0 To ARR.Count - 1 Step 1
            cboCompany.Items.Add(ARR(i))
        Next i
        Try
            cboCompany.SelectedIndex = 0
        Catch ex As Exception
        End Try

        DTable = se.countmodelreorderload
        dgv1.Rows.Clear()
        If DTable.Rows.Count > 0 Then
            For k As Integer = 0 To DTable.Rows.Count - 1 Step 1
                Dim rowindex As Integer
                ' The new-row index is read before Rows.Add so that the cell writes below land on
                ' the row just added.
                rowindex = dgv1.NewRowIndex()
                dgv1.Rows.Add()
                dgv1.Rows.Item(rowindex).Cells(1).Value = DTable.Rows(k)(0)
                dgv1.Rows.Item(rowindex).Cells(0).Value = DTable.Rows(k)(1)
                Dim qty As Integer
                ' The row's column 1 and column 0 are passed to countqty in that order to get the
                ' quantity shown in cell 2.
                qty = se.countqty(DTable.Rows(k)(1).ToString, DTable.Rows(k)(0).ToString)
                dgv1.Rows.Item(rowindex).Cells(2).Value = qty
                ' On load the threshold is fixed, so a model with quantity 5 is listed in dgv2 and
                ' one with 6 is not.
                If qty <= 5 Then
                    Dim rowin As Integer
                    rowin = dgv2.NewRowIndex()
                    dgv2.Rows.Add()
                    dgv2.Rows.Item(rowin).Cells(1).Value = DTable.Rows(k)(0)
                    dgv2.Rows.Item(rowin).Cells(0).Value = DTable.Rows(k)(1)
                    dgv2.Rows.Item(rowin).Cells(2).Value = qty
                End If
            Next k
        End If
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        ' Only a blank entry or exactly "0" is rejected here. Other non-numeric text passes and
        ' Val turns it into 0, so only models with quantity 0 or less would reach dgv2.
        If txtreorder.Text.Trim = "" Or txtreorder.Text.Trim = "0" Then
            MsgBox("Please Enter Reorder Qty", MsgBoxStyle.Information)
            Exit Sub
        End If
        dgv1.Rows.Clear()
        dgv2.Rows.Clear()

        If cboCompany.Text.Trim = "All" Then
            Dim DTable1 As New DataTable
            DTable1 = se.countmodelreorderload
            For k As Integer = 0 To DTable1.Rows.Count - 1 Step 1
                Dim rowindex As Integer
                rowindex = dgv1.NewRowIndex()
                dgv1.Rows.Add()
                dgv1.Rows.Item(rowindex).Cells(1).Value = DTable1.Rows(k)(0)
                dgv1.Rows.Item(rowindex).Cells(0).Value = DTable1.Rows(k)(1)
                Dim qty As Integer
                qty = se.countqty(DTable1.Rows(k)(1).ToString, DTable1.Rows(k)(0).ToString)
                dgv1.Rows.Item(rowindex).Cells(2).Value = qty
                ' For example, reorder text "3" gives Val 3, so a model counted at 2 goes to dgv2
                ' and one at 4 stays only in dgv1.
                If qty <= Val(txtreorder.Text.Trim) Then
                    Dim rowin As Integer
                    rowin = dgv2.NewRowIndex()
                    dgv2.Rows.Add()
                    dgv2.Rows.Item(rowin).Cells(1).Value = DTable1.Rows(k)(0)
                    dgv2.Rows.Item(rowin).Cells(0).Value = DTable1.Rows(k)(1)
                    dgv2.Rows.Item(rowin).Cells(2).Value = qty
                End If
            Next k
        Else
            Dim DTable As New DataTable
            ' Any choice other than "All" limits the model rows to the selected company's text.
            DTable = se.countmodelreorder(cboCompany.Text.Trim)
            dgv1.Rows.Clear()
            For k As Integer = 0 To DTable.Rows.Count - 1 Step 1
                Dim rowindex As Integer
                rowindex = dgv1.NewRowIndex()
                dgv1.Rows.Add()
                dgv1.Rows.Item(rowindex).Cells(1).Value = DTable.Rows(k)(0)
                dgv1.Rows.Item(rowindex).Cells(0).Value = DTable.Rows(k)(1)
                Dim qty As Integer
                qty = se.countqty(DTable.Rows(k)(1).ToString, DTable.Rows(k)(0).ToString)
                dgv1.Rows.Item(rowindex).Cells(2).Value = qty
                If qty <= Val(txtreorder.Text.Trim) Then
                    Dim rowin As Integer
                    rowin = dgv2.NewRowIndex()
                    dgv2.Rows.Add()
                    dgv2.Rows.Item(rowin).Cells(1).Value = DTable.Rows(k)(0)
                    dgv2.Rows.Item(rowin).Cells(0).Value = DTable.Rows(k)(1)
                    dgv2.Rows.Item(rowin).Cells(2).Value = qty
                End If
            Next k

        End If
    End Sub
End Class
