' Two Windows Forms container controls. FlowLayoutPanelEx is a flow panel with double-buffered
' painting and no padding, and FlowPanel is a bordered panel holding one button docked along its
' top edge.
Imports System.Windows.Forms
Public Class FlowLayoutPanelEx
    Inherits FlowLayoutPanel
    Public Sub New()
        ' Double buffering together with AllPaintingInWmPaint reduces flicker when the panel's
        ' contents are redrawn.
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Padding = New Padding(0)
    End Sub

    ''' <summary>
    ''' This property shadows the base Controls property. The getter returns the base collection,
    ''' and the empty setter silently ignores assignments.
    ''' </summary>
    Public Overloads Property Controls() As ControlCollection
        Get
            Return MyBase.Controls
        End Get
        Set(ByVal value As ControlCollection)
        End Set
    End Property
End Class


Public Class FlowPanel
    Inherits Panel
    Private myBtn As Button

    Public Property ButtonText() As String
        Get
            If myBtn IsNot Nothing Then
                Return myBtn.Text
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            myBtn.Text = value
        End Set
    End Property

    Public Sub New()
        Me.Height = 100
        BorderStyle = BorderStyle.FixedSingle
        Margin = New Padding(0)
        Padding = New Padding(0)

        ' This replaces the earlier value of 100, so the panel starts 40 pixels tall, and the
        ' 30-pixel button docked to the top leaves the rest visible below it.
        Height = 40
        myBtn = New Button()
        myBtn.Height = 30
        Controls.Add(myBtn)
        myBtn.Dock = DockStyle.Top
    End Sub
End Class
