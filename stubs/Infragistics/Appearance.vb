' Stand-in for Infragistics.Win (commercial, not served): the Appearance object and the enums that
' frmPTR uses, with only the members used. An Appearance keeps its colours and alignment in a
' DataGridViewCellStyle, so one bound to grid cells or headers colours and aligns them.
Namespace Infragistics.Win

    Public Class Appearance
        Friend Style As New DataGridViewCellStyle

        Public Property BackColor As Color
            Get
                Return Style.BackColor
            End Get
            Set(value As Color)
                Style.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Style.ForeColor
            End Get
            Set(value As Color)
                Style.ForeColor = value
            End Set
        End Property

        Public WriteOnly Property TextHAlign As HAlign
            Set(value As HAlign)
                Style.Alignment = If(value = HAlign.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft)
            End Set
        End Property

        Public WriteOnly Property TextHAlignAsString As String
            Set(value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value), HAlign)
            End Set
        End Property

        Public Property BackColor2 As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderColor As Color
        Public Property TextTrimming As TextTrimming
    End Class

    Public Enum HAlign
        Left
        Center
    End Enum

    Public Enum UIElementBorderStyle
        Solid
        Dotted
    End Enum

    Public Enum DefaultableBoolean
        [False]
    End Enum

    Public Enum GradientStyle
        Vertical
        Horizontal
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand
    End Enum

End Namespace
