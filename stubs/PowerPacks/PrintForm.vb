' Stand-in for Microsoft.VisualBasic.PowerPacks' PrintForm (not to be had here). Print() takes a picture of the form
' from the screen and saves it as a PNG in PrintFileName, or in $EVLETO_PRINT_DIR (default: <temp>/prints).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DocumentName As String
        Public Property Form As Form
        Public Property PrintAction As PrintAction

        Private settings As PrinterSettings
        ''' <summary>The printer's settings; the designer's resource holds none, so the default printer's are used.</summary>
        Public Property PrinterSettings As PrinterSettings
            Get
                If settings Is Nothing Then settings = New PrinterSettings
                Return settings
            End Get
            Set(value As PrinterSettings)
                settings = value
            End Set
        End Property
        Public Property PrintFileName As String

        Public Sub Print()
            Dim area = Form.ClientSize
            Using picture As New Bitmap(Math.Max(1, area.Width), Math.Max(1, area.Height))
                Using g = Graphics.FromImage(picture)
                    ' Only the part of the form that is on the screen can be read from it.
                    Dim origin = Form.PointToScreen(Point.Empty)
                    Dim shown = Rectangle.Intersect(New Rectangle(origin, area), Screen.FromControl(Form).Bounds)
                    If shown.Width > 0 AndAlso shown.Height > 0 Then g.CopyFromScreen(shown.Location, New Point(shown.X - origin.X, shown.Y - origin.Y), shown.Size)
                End Using
                Dim target = PrintFileName
                If String.IsNullOrEmpty(target) Then
                    Dim folder = Environment.GetEnvironmentVariable("EVLETO_PRINT_DIR")
                    If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "prints")
                    Directory.CreateDirectory(folder)
                    target = Path.Combine(folder, DocumentName & "-" & DateTime.Now.ToString("yyyyMMddHHmmssfff") & ".png")
                End If
                picture.Save(target, ImageFormat.Png)
            End Using
        End Sub
    End Class

End Namespace
