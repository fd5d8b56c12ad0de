' Stand-in for Crystal Reports (CrystalDecisions.Windows.Forms.CrystalReportViewer), a report renderer that can't be had
' here. Own code written from the program's callers; only the members the program's forms use.
'
' With no report layout to draw, the viewer shows the report's data: one tab per table with a read-only grid, and a
' tab "Text" with the report's name, paper size and texts. It renders when ReportSource is set, on RefreshReport and on
' Refresh (one caller refreshes with Refresh() instead of RefreshReport()).

Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _tabs As New TabControl()
        Private _reportSource As Object

        Public Sub New()
            _tabs.Dock = DockStyle.Fill
            Controls.Add(_tabs)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        Public Sub RefreshReport()
            ShowReport()
        End Sub

        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Private Sub ShowReport()
            _tabs.TabPages.Clear()
            Dim report = TryCast(_reportSource, ReportDocument)
            If report Is Nothing Then Return
            For Each tbl In report.Database.Tables.All()
                Dim page As New TabPage(tbl.Name)
                Dim grid As New DataGridView() With {
                    .Dock = DockStyle.Fill,
                    .Name = tbl.Name,
                    .ReadOnly = True,
                    .AllowUserToAddRows = False,
                    .AllowUserToDeleteRows = False,
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                }
                If tbl.Data IsNot Nothing Then grid.DataSource = tbl.Data
                page.Controls.Add(grid)
                _tabs.TabPages.Add(page)
            Next
            Dim textPage As New TabPage("Text")
            textPage.Controls.Add(New TextBox() With {
                .Dock = DockStyle.Fill,
                .Multiline = True,
                .ReadOnly = True,
                .ScrollBars = ScrollBars.Both,
                .WordWrap = False,
                .Text = report.ToText().Replace(vbLf, vbCrLf)
            })
            _tabs.TabPages.Add(textPage)
        End Sub

    End Class

End Namespace
