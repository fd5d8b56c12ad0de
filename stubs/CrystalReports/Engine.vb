' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine), a report renderer that can't be had here.
' Own code written from the program's callers; only the members the program uses.
'
' A report keeps a copy of every DataTable handed to Database.Tables(index or name).SetDataSource and the texts set on
' its TextObjects. No .rpt layout exists, so nothing is laid out: PrintToPrinter writes the report's data to a text file
' (tables as TSV) in the folder named by the environment variable EVLETO_PRINT_DIR, or, when that is unset, in the
' folder "prints" under the temp folder (Path.GetTempPath()). The file is named <report class>-<time>.txt.
' CrystalDecisions.Windows.Forms.CrystalReportViewer shows the same data in grids.

Imports System.ComponentModel
Imports System.IO
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _database As New Database()
        Private ReadOnly _definition As New ReportDefinition()
        Private ReadOnly _printOptions As New PrintOptions()
        Private ReadOnly _subreports As New Subreports()
        Private Shared _printCount As Integer

        Public ReadOnly Property Database As Database
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _definition
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        ''' <summary>The report's records: those of its first table.</summary>
        Public ReadOnly Property Rows As Rows
            Get
                Dim first = _database.Tables.FirstData()
                Return New Rows(If(first Is Nothing, 0, first.Rows.Count))
            End Get
        End Property

        ''' <summary>The report's name: its class name (the layout it stands for).</summary>
        Friend ReadOnly Property ReportName As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        ''' <summary>Writes the report's texts and tables to a new file in the print folder (see the top of this file).</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim dir = Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR")
            If String.IsNullOrEmpty(dir) Then dir = Path.Combine(Path.GetTempPath(), "prints")
            Directory.CreateDirectory(dir)
            Dim n = Threading.Interlocked.Increment(_printCount)
            Dim file = Path.Combine(dir, String.Format("{0}-{1:yyyyMMdd-HHmmss-fff}-{2}.txt", ReportName, DateTime.Now, n))
            Dim sb As New StringBuilder()
            sb.AppendLine("Printed by the Crystal Reports stand-in (no report layout; the report's data follows)")
            sb.AppendLine("Copies: " & nCopies & ", collated: " & collated & ", pages " & startPageN & "-" & endPageN)
            sb.Append(ToText())
            IO.File.WriteAllText(file, sb.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>Lets go of the report's data: the tables handed to it are dropped.</summary>
        Public Sub Close()
            _database.Tables.All().Clear()
        End Sub

        ''' <summary>The report's data as text: name, paper size, texts, then each table as TSV with a header row.</summary>
        Friend Function ToText() As String
            Dim sb As New StringBuilder()
            sb.AppendLine("Report: " & ReportName)
            sb.AppendLine("Paper size: " & _printOptions.PaperSize.ToString())
            For Each t In _definition.TextObjects()
                sb.AppendLine("Text " & t.Name & ": " & t.Text)
            Next
            For Each tbl In _database.Tables.All()
                sb.AppendLine()
                If tbl.Data Is Nothing Then
                    sb.AppendLine("Table " & tbl.Name & ": no data")
                    Continue For
                End If
                sb.AppendLine("Table " & tbl.Name & ": " & tbl.Data.Rows.Count & " rows")
                Dim cells As New List(Of String)
                For Each c As DataColumn In tbl.Data.Columns
                    cells.Add(Cell(c.ColumnName))
                Next
                sb.AppendLine(String.Join(vbTab, cells))
                For Each r As DataRow In tbl.Data.Rows
                    cells.Clear()
                    For Each v In r.ItemArray
                        cells.Add(Cell(If(v Is DBNull.Value, "", Convert.ToString(v))))
                    Next
                    sb.AppendLine(String.Join(vbTab, cells))
                Next
            Next
            For Each subreport In _subreports.All()
                sb.AppendLine()
                sb.AppendLine("Subreport " & subreport.ReportName & ":")
                sb.Append(subreport.ToText())
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Cell(s As String) As String
            Return s.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Class

    ''' <summary>Base of the generated (strongly typed) report classes.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Private _resourceName As String
        Private _newGenerator As Boolean
        Private _fullResourceName As String

        Public Overridable Property ResourceName As String
            Get
                Return _resourceName
            End Get
            Set(value As String)
                _resourceName = value
            End Set
        End Property

        Public Overridable Property NewGenerator As Boolean
            Get
                Return _newGenerator
            End Get
            Set(value As Boolean)
                _newGenerator = value
            End Set
        End Property

        Public Overridable Property FullResourceName As String
            Get
                Return _fullResourceName
            End Get
            Set(value As String)
                _fullResourceName = value
            End Set
        End Property
    End Class

    Public Class Database
        Private ReadOnly _tables As New Tables()

        Public ReadOnly Property Tables As Tables
            Get
                Return _tables
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The report's tables. With no layout to name them, a table comes into being when first asked for: by position
    ''' (Tables(1) also makes Tables(0)) or by name; both ways share one ordered list.
    ''' </summary>
    Public Class Tables
        Private ReadOnly _list As New List(Of Table)

        Default Public ReadOnly Property Item(index As Integer) As Table
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                While _list.Count <= index
                    _list.Add(New Table("Table" & _list.Count))
                End While
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Table
            Get
                For Each t In _list
                    If String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Dim added As New Table(name)
                _list.Add(added)
                Return added
            End Get
        End Property

        Friend Function All() As List(Of Table)
            Return _list
        End Function

        Friend Function FirstData() As DataTable
            Return If(_list.Count = 0, Nothing, _list(0).Data)
        End Function
    End Class

    ''' <summary>
    ''' The report's subreports. With no layout to name them, a subreport comes into being when first asked for by position
    ''' (Subreports(1) also makes Subreports(0)).
    ''' </summary>
    Public Class Subreports
        Private ReadOnly _list As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(index As Integer) As ReportDocument
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                While _list.Count <= index
                    _list.Add(New ReportDocument())
                End While
                Return _list(index)
            End Get
        End Property

        Friend Function All() As List(Of ReportDocument)
            Return _list
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Name As String
        Friend Data As DataTable

        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        ''' <summary>Keeps a copy of the table: callers reuse and refill their DataTable variables.</summary>
        Public Sub SetDataSource(val As Object)
            Dim dt = TryCast(val, DataTable)
            If dt Is Nothing Then Throw New ArgumentException("The report stand-in takes a DataTable.", NameOf(val))
            Data = dt.Copy()
        End Sub
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New Sections()

        Public ReadOnly Property Sections As Sections
            Get
                Return _sections
            End Get
        End Property

        Friend Iterator Function TextObjects() As IEnumerable(Of TextObject)
            For Each s In _sections.All()
                For Each o In s.ReportObjects.All()
                    Dim t = TryCast(o, TextObject)
                    If t IsNot Nothing AndAlso t.Text IsNot Nothing Then Yield t
                Next
            Next
        End Function
    End Class

    ''' <summary>The report's sections by position, made when first asked for.</summary>
    Public Class Sections
        Private ReadOnly _list As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                While _list.Count <= index
                    _list.Add(New Section("Section" & (_list.Count + 1)))
                End While
                Return _list(index)
            End Get
        End Property

        Friend Function All() As List(Of Section)
            Return _list
        End Function
    End Class

    Public Class Section
        Friend ReadOnly Name As String
        Private ReadOnly _objects As ReportObjects

        Friend Sub New(name As String)
            Me.Name = name
            _objects = New ReportObjects(name)
        End Sub

        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Return _objects
            End Get
        End Property
    End Class

    ''' <summary>A section's objects by name. The program only reaches text objects, so a name first asked for makes one.</summary>
    Public Class ReportObjects
        Private ReadOnly _section As String
        Private ReadOnly _list As New List(Of ReportObject)

        Friend Sub New(section As String)
            _section = section
        End Sub

        Default Public ReadOnly Property Item(name As String) As ReportObject
            Get
                For Each o In _list
                    If String.Equals(o.ObjectName, name, StringComparison.OrdinalIgnoreCase) Then Return o
                Next
                Dim added As New TextObject(_section, name)
                _list.Add(added)
                Return added
            End Get
        End Property

        Friend Function All() As List(Of ReportObject)
            Return _list
        End Function
    End Class

    Public Class ReportObject
        Friend ReadOnly ObjectName As String
        Friend ReadOnly Name As String

        Friend Sub New(section As String, name As String)
            ObjectName = name
            Me.Name = section & "." & name
        End Sub
    End Class

    Public Class TextObject
        Inherits ReportObject

        Private _text As String

        Friend Sub New(section As String, name As String)
            MyBase.New(section, name)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
    End Class

    Public Class PrintOptions
        Private _paperSize As CrystalDecisions.[Shared].PaperSize

        Public Property PaperSize As CrystalDecisions.[Shared].PaperSize
            Get
                Return _paperSize
            End Get
            Set(value As CrystalDecisions.[Shared].PaperSize)
                _paperSize = value
            End Set
        End Property
    End Class

    Public Class Rows
        Private ReadOnly _count As Integer

        Friend Sub New(count As Integer)
            _count = count
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _count
            End Get
        End Property
    End Class

End Namespace
