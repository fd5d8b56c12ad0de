' Stand-in for DevComponents DotNetBar (a UI library that can't be had here): the controls are the matching
' Windows Forms controls with the designer properties the program sets. ExpandablePanel really collapses and expands.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar

    Public Enum eColorSchemePart
        None
        PanelBackground
        PanelBackground2
        PanelText
        PanelBorder
        BarDockedBorder
        BarBackground
        BarBackground2
        ItemText
        ItemPressedBackground
        ItemPressedBackground2
        ItemPressedText
        ItemPressedBorder
        ItemHotText
        ItemHotBorder
        ItemHotBackground
        InputBorder
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        RaisedInner
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        StyleManagerControlled
        VS2005
    End Enum

    Public Enum eButtonColor
        OrangeWithBackground
    End Enum

    Public Enum eCollapseDirection
        TopToBottom
        RightToLeft
    End Enum

    ''' <summary>A colour given either directly or as a part of the colour scheme.</summary>
    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>The style settings the designers set on panels and text boxes.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property Border As eBorderType
        Public Property GradientAngle As Integer
        Public Property Font As Font
        Public Property [Class] As String
    End Class

    Public Class Office2007Form
        Inherits Form
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
    End Class

    Public Class LabelX
        Inherits Label
        Public Property Style As eDotNetBarStyle
        Public Property TextAlignment As StringAlignment
        Public Property WordWrap As Boolean
        Public Property SingleLineColor As Color
    End Class

    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public ReadOnly Property Style As New ItemStyle
    End Class

    ''' <summary>A panel with a title bar; clicking the title or setting Expanded collapses it to the title.</summary>
    Public Class ExpandablePanel
        Inherits Panel

        Private ReadOnly title As New Label
        Private isExpanded As Boolean = True
        Private sizeBeforeCollapse As Size

        Public Sub New()
            title.Dock = DockStyle.Top
            title.Height = TitleHeight
            AddHandler title.Click, Sub() Expanded = Not Expanded
            Controls.Add(title)
        End Sub

        ''' <summary>
        ''' AnimationTime is only stored: Expanded resizes at once, whereas DotNetBar animates the
        ''' collapse over this time.
        ''' </summary>
        Public Property AnimationTime As Integer
        Public Property CanvasColor As Color
        Public Property CollapseDirection As eCollapseDirection
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property ExpandedBounds As Rectangle
        Public ReadOnly Property Style As New ItemStyle
        Public ReadOnly Property StyleMouseDown As New ItemStyle
        Public ReadOnly Property StyleMouseOver As New ItemStyle
        Public ReadOnly Property TitleStyle As New ItemStyle
        Public ReadOnly Property TitleStyleMouseDown As New ItemStyle
        Public ReadOnly Property TitleStyleMouseOver As New ItemStyle

        Private titleHeightValue As Integer = 26
        Public Property TitleHeight As Integer
            Get
                Return titleHeightValue
            End Get
            Set(value As Integer)
                titleHeightValue = value
                title.Height = value
            End Set
        End Property

        Public Property TitleText As String
            Get
                Return title.Text
            End Get
            Set(value As String)
                title.Text = value
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return isExpanded
            End Get
            Set(value As Boolean)
                If value = isExpanded Then Return
                isExpanded = value
                If value Then
                    Size = If(ExpandedBounds.IsEmpty, sizeBeforeCollapse, ExpandedBounds.Size)
                Else
                    sizeBeforeCollapse = Size
                    If CollapseDirection = eCollapseDirection.RightToLeft Then
                        Width = TitleHeight
                    Else
                        Height = TitleHeight
                    End If
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox
        ''' <summary>
        ''' WatermarkText is only stored and never drawn, whereas DotNetBar shows it in an empty
        ''' box.
        ''' </summary>
        Public Property WatermarkText As String
        Public ReadOnly Property Border As New ItemStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property WatermarkText As String
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
    End Class

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

End Namespace
