' Stand-in for Microsoft Excel through Microsoft.Office.Interop.Excel (a host program that can't be had here).
' A worksheet keeps the cells the program sets; SaveAs writes them as tab-separated rows into $EVLETO_EXPORT_DIR
' (default: <temp>/exports), under the file name the program gives (Windows folders dropped, "/" and ":" made "-");
' a path of this system (from the save dialog) is written where it names.
' Workbooks.Open reads such a file back.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq

Namespace Microsoft.Office.Interop.Excel

    Public Class _Application
        Public ReadOnly Property Workbooks As Workbooks
        Public Property ActiveWorkbook As Workbook
        ''' <summary>
        ''' Only stored here; setting it shows or hides nothing, whereas in Excel it shows or hides
        ''' the application window.
        ''' </summary>
        Public Property Visible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Return ActiveWorkbook.Sheets.First.Range(Cell1, Cell2)
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, whereas Excel's Quit closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Application
        Inherits _Application
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly owner As _Application

        Friend Sub New(owner As _Application)
            Me.owner = owner
        End Sub

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            owner.ActiveWorkbook = New Workbook(owner)
            Return owner.ActiveWorkbook
        End Function

        ''' <summary>
        ''' Reads back only the tab-separated text that SaveAs writes, putting it into the first
        ''' sheet with every non-empty field kept as a string, and ignores the other arguments;
        ''' Excel opens real workbook files.
        ''' </summary>
        Public Function Open(Filename As String, ParamArray rest() As Object) As Workbook
            Dim book = Add()
            book.FilePath = Worksheet.ExportPath(Filename)
            Dim sheet = book.Sheets.First
            Dim lines = File.ReadAllLines(book.FilePath)
            For r = 0 To lines.Length - 1
                Dim values = lines(r).Split(ControlChars.Tab)
                For c = 0 To values.Length - 1
                    If values(c) <> "" Then sheet.Cells(r + 1, c + 1) = values(c)
                Next
            Next
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Styles As New Styles
        Public ReadOnly Property Sheets As Sheets
        Friend FilePath As String

        Friend Sub New(app As _Application)
            Application = TryCast(app, Application)
            Sheets = New Sheets(Me)
        End Sub

        Public Sub Save()
            ' Writes only the first sheet, whereas Excel saves every sheet of the workbook.
            If FilePath IsNot Nothing Then Sheets.First.WriteTo(FilePath)
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, found by number or by name ("sheet1" is number 1).</summary>
    Public Class Sheets
        Private ReadOnly book As Workbook
        Private ReadOnly byName As New Dictionary(Of String, Worksheet)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(book As Workbook)
            Me.book = book
        End Sub

        ''' <summary>
        ''' Makes a sheet the first time an unknown number or name is used, whereas Excel throws for
        ''' a missing sheet.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Dim name = If(TypeOf Index Is String, CStr(Index), "sheet" & CInt(Index))
                If Not byName.ContainsKey(name) Then byName(name) = New Worksheet(book)
                Return byName(name)
            End Get
        End Property

        Friend Function First() As Worksheet
            Return CType(Item(1), Worksheet)
        End Function
    End Class

    Public Class Styles
        Public Function Add(Name As String, Optional BasedOn As Object = Nothing) As Style
            Return New Style With {.Name = Name}
        End Function
    End Class

    Public Class Style
        Public Property Name As String
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Private ReadOnly book As Workbook

        Public Sub New()
            Me.New(New Workbook(New Application))
        End Sub

        Friend Sub New(book As Workbook)
            Me.book = book
        End Sub

        Public ReadOnly Property Application As Application
            Get
                If book.Application.ActiveWorkbook Is Nothing Then book.Application.ActiveWorkbook = book
                Return book.Application
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        ''' <summary>
        ''' Rows and Columns give the same block as Cells, so Rows(n) or Columns(n) here is not the
        ''' whole row or column that Excel gives.
        ''' </summary>
        Public ReadOnly Property Rows As Range
            Get
                Return Cells
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property

        ''' <summary>A range given in A1 notation: "B3", "A1:K1", "A:S", or two corner cells.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim text = CStr(Cell1) & If(Cell2 Is Nothing, "", ":" & CStr(Cell2))
                Dim corners = text.Split(":"c).Select(AddressOf ParseCell).ToArray()
                Dim last = corners(corners.Length - 1)
                Return New Range(Me, If(corners(0).Item1 = 0, 1, corners(0).Item1), corners(0).Item2,
                                 If(last.Item1 = 0, Integer.MaxValue, last.Item1), last.Item2)
            End Get
        End Property

        Private Shared Function ParseCell(address As String) As Tuple(Of Integer, Integer)
            Dim column = 0, row = 0
            For Each ch In address.Trim().ToUpperInvariant()
                If Char.IsLetter(ch) Then column = column * 26 + (AscW(ch) - AscW("A"c) + 1) Else row = row * 10 + (AscW(ch) - AscW("0"c))
            Next
            Return Tuple.Create(row, column)
        End Function

        Public Sub SaveAs(Filename As String, ParamArray rest() As Object)
            book.FilePath = ExportPath(Filename)
            WriteTo(book.FilePath)
        End Sub

        Friend Sub WriteTo(target As String)
            Using writer As New StreamWriter(target)
                If Values.Count = 0 Then Return
                Dim lastRow = Values.Keys.Max(Function(k) k.Item1)
                Dim lastColumn = Values.Keys.Max(Function(k) k.Item2)
                For r = 1 To lastRow
                    Dim row = Enumerable.Range(1, lastColumn).Select(
                        Function(c) If(Values.ContainsKey(Tuple.Create(r, c)), Convert.ToString(Values(Tuple.Create(r, c))), ""))
                    writer.WriteLine(String.Join(ControlChars.Tab, row))
                Next
            End Using
        End Sub

        ''' <summary>Where a Windows path such as D:\SalesTax 12/14/2026.xlsx is written here.</summary>
        Friend Shared Function ExportPath(windowsPath As String) As String
            If windowsPath.StartsWith("/") Then Return windowsPath
            Dim folder = Environment.GetEnvironmentVariable("EVLETO_EXPORT_DIR")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "exports")
            Directory.CreateDirectory(folder)
            Dim name = windowsPath.Substring(windowsPath.LastIndexOf("\"c) + 1).Replace("/"c, "-"c).Replace(":"c, "-"c)
            Return Path.Combine(folder, name)
        End Function
    End Class

    Public Class WorksheetClass
        Inherits Worksheet
    End Class

    ''' <summary>A block of cells of one worksheet; a single cell when both corners are the same.</summary>
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly top, left, bottom, right As Integer

        Friend Sub New(sheet As Worksheet, top As Integer, left As Integer, bottom As Integer, right As Integer)
            Me.sheet = sheet
            Me.top = top : Me.left = left : Me.bottom = bottom : Me.right = right
        End Sub

        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                ' Counts from the sheet's first cell, not from this range's top-left corner as
                ' Excel's Range.Item does.
                Return New Range(sheet, CInt(RowIndex), CInt(ColumnIndex), CInt(RowIndex), CInt(ColumnIndex))
            End Get
            Set(value As Object)
                Dim cell = TryCast(value, Range)
                sheet.Values(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex))) = If(cell Is Nothing, value, cell.Value)
            End Set
        End Property

        Public Property Style As Object

        Public Property Value As Object
            Get
                ' Gives only the top-left cell's value, whereas Excel gives an array for a block
                ' of several cells.
                Dim v As Object = Nothing
                sheet.Values.TryGetValue(Tuple.Create(top, left), v)
                Return v
            End Get
            Set(v As Object)
                For r = top To bottom
                    For c = left To right
                        sheet.Values(Tuple.Create(r, c)) = v
                    Next
                Next
            End Set
        End Property

        ''' <summary>
        ''' Gives this same range, not the whole columns that Excel gives.
        ''' </summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, whereas Excel resizes the columns to fit their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

End Namespace
