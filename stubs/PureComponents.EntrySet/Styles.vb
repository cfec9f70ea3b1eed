' Stand-in for the style and helper classes/enums of PureComponents.EntrySet.Controls:
' a small working replacement written from the callers in src/. Most are plain holders; the
' colours and fonts of LabelStyle, ButtonStyle, EditBoxStyle are shown by the control that uses them.
Imports System.Drawing

Namespace PureComponents.EntrySet.Controls

    ''' <summary>Gemeinsame Farbe/Schrift eines Stils; meldet Änderungen an das Steuerelement.</summary>
    Public MustInherit Class FarbStil
        Friend Event Geaendert As EventHandler
        Private _BackColor As Color = Color.Empty
        Private _Font As Font

        Public Property BackColor As Color
            Get
                Return _BackColor
            End Get
            Set(value As Color)
                _BackColor = value
                RaiseEvent Geaendert(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _Font
            End Get
            Set(value As Font)
                _Font = value
                RaiseEvent Geaendert(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Sub Melden()
            RaiseEvent Geaendert(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class LabelStyle
        Inherits FarbStil
        Private _BorderStyle As PureComponents.EntrySet.BorderStyle

        Public Property BorderStyle As PureComponents.EntrySet.BorderStyle
            Get
                Return _BorderStyle
            End Get
            Set(value As PureComponents.EntrySet.BorderStyle)
                _BorderStyle = value
                Melden()
            End Set
        End Property
    End Class

    Public Enum ButtonTheme
        Xp
    End Enum

    Public Class ButtonStyle
        Inherits FarbStil
        Public Property FillStyle As PureComponents.EntrySet.FillStyle
        Public Property Theme As ButtonTheme
    End Class

    Public Class ControlProgressStyle
        Public Property BackColor As Color
        Public Property FadeColor As Color
    End Class

    Public Class EditBoxStyle
        Inherits FarbStil
        Public Property FillStyle As PureComponents.EntrySet.FillStyle
        Public Property ProgressStyle As ControlProgressStyle
    End Class

    Public Class CheckSignStyle
    End Class

    Public Class CheckBoxLabelStyle
        Public Property Font As Font
    End Class

    Public Class CheckBoxStyle
        Public Property CheckStyle As CheckSignStyle
        Public Property LabelStyle As CheckBoxLabelStyle
    End Class

    Public Class ComboBoxStyleListItem
    End Class

    Public Class ComboBoxStyleList
        Public Property ItemStyle As ComboBoxStyleListItem
    End Class

    Public Class ComboBoxStyle
        Public Property ListStyle As ComboBoxStyleList
        Public Property ProgressStyle As ControlProgressStyle
    End Class

    Public Class SpinEditBoxStyle
        Public Property ProgressStyle As ControlProgressStyle
    End Class

    Public Class GroupBoxHeaderStyle
    End Class

    Public Class GroupBoxStyle
        Public Property Font As Font
        Public Property HeaderStyle As GroupBoxHeaderStyle
    End Class

    Public Class TabButtonStyle
    End Class

    Public Class TabControlStyle
        Public Property TabButtonStyle As TabButtonStyle
    End Class

    Public Enum DividerFading
        Medium
        Middle
    End Enum

    Public Class DividerStyle
        Public Property Fading As DividerFading
    End Class

    ''' <summary>Tooltip-Aussehen (nur Ablage).</summary>
    Public Class ScreenTip
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property FadeColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
    End Class

    Public Class StickyLabel
        Public Property Alignment As ContentAlignment
        Public Property AutoSize As Boolean
        Public Property Size As Integer
    End Class

End Namespace
