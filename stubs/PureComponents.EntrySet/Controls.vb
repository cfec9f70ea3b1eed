' Stand-in for the controls of PureComponents.EntrySet.Controls: a small working replacement written
' from the callers in src/. Each control is the matching WinForms control plus the extra properties
' the forms set; a style's colour/font is shown by the control (also when changed later).
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing

Namespace PureComponents.EntrySet.Controls

    Friend Module StilHilfe
        ''' <summary>Zeigt Hintergrundfarbe und Schrift eines Stils am Steuerelement (leere Werte bleiben unberührt).</summary>
        Sub Zeigen(ctl As System.Windows.Forms.Control, s As FarbStil)
            If s Is Nothing Then Return
            If Not s.BackColor.IsEmpty Then ctl.BackColor = s.BackColor
            If s.Font IsNot Nothing Then ctl.Font = s.Font
        End Sub
    End Module

    Public Class Label
        Inherits System.Windows.Forms.Label
        Implements ISupportInitialize
        Private _Style As LabelStyle

        Public Sub New()
            Style = New LabelStyle
        End Sub

        Public Property Style As LabelStyle
            Get
                Return _Style
            End Get
            Set(value As LabelStyle)
                If _Style IsNot Nothing Then RemoveHandler _Style.Geaendert, AddressOf StilZeigen
                _Style = value
                If _Style IsNot Nothing Then AddHandler _Style.Geaendert, AddressOf StilZeigen
                StilZeigen(Nothing, Nothing)
            End Set
        End Property

        Private Sub StilZeigen(sender As Object, e As EventArgs)
            StilHilfe.Zeigen(Me, _Style)
            If _Style IsNot Nothing AndAlso _Style.BorderStyle <> PureComponents.EntrySet.BorderStyle.None Then
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            End If
        End Sub

        ' Mono lays out anchored controls only while they are visible and freezes a hidden one where it
        ' stands: a hidden label keeps its distance to the right and bottom edge of its parent here.
        Private _Sichtbar As Boolean = True
        Private _Eltern As System.Windows.Forms.Control
        Private _Abstand As Size

        Private Sub Abstand_merken()
            If _Eltern IsNot Nothing Then _Abstand = New Size(_Eltern.DisplayRectangle.Width - Right, _Eltern.DisplayRectangle.Height - Bottom)
        End Sub

        Protected Overrides Sub SetVisibleCore(value As Boolean)
            If _Sichtbar And Not value Then Abstand_merken()
            _Sichtbar = value
            MyBase.SetVisibleCore(value)
        End Sub

        ' Mono cannot shrink a window to 0 x 0 and gives it back its size: a label collapsed so is hidden.
        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As System.Windows.Forms.BoundsSpecified)
            MyBase.SetBoundsCore(x, y, width, height, specified)
            If width = 0 And height = 0 Then Visible = False
        End Sub

        Protected Overrides Sub ScaleControl(factor As SizeF, specified As System.Windows.Forms.BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            _Abstand = New Size(CInt(_Abstand.Width * factor.Width), CInt(_Abstand.Height * factor.Height))
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If _Eltern IsNot Nothing Then RemoveHandler _Eltern.Layout, AddressOf ElternLayout
            _Eltern = Parent
            If _Eltern IsNot Nothing Then AddHandler _Eltern.Layout, AddressOf ElternLayout
            Abstand_merken()
        End Sub

        Private Sub ElternLayout(sender As Object, e As System.Windows.Forms.LayoutEventArgs)
            If _Sichtbar Then Return
            Dim r = _Eltern.DisplayRectangle, b = Bounds
            If (Anchor And System.Windows.Forms.AnchorStyles.Right) <> 0 Then If (Anchor And System.Windows.Forms.AnchorStyles.Left) <> 0 Then b.Width = r.Width - _Abstand.Width - b.X Else b.X = r.Width - _Abstand.Width - b.Width
            If (Anchor And System.Windows.Forms.AnchorStyles.Bottom) <> 0 Then If (Anchor And System.Windows.Forms.AnchorStyles.Top) <> 0 Then b.Height = r.Height - _Abstand.Height - b.Y Else b.Y = r.Height - _Abstand.Height - b.Height
            Bounds = b
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button
        Implements ISupportInitialize
        Private _Style As ButtonStyle

        Public Sub New()
            Style = New ButtonStyle
        End Sub

        Public Property Description As Object

        Public Property Style As ButtonStyle
            Get
                Return _Style
            End Get
            Set(value As ButtonStyle)
                If _Style IsNot Nothing Then RemoveHandler _Style.Geaendert, AddressOf StilZeigen
                _Style = value
                If _Style IsNot Nothing Then AddHandler _Style.Geaendert, AddressOf StilZeigen
                StilZeigen(Nothing, Nothing)
            End Set
        End Property

        Private Sub StilZeigen(sender As Object, e As EventArgs)
            StilHilfe.Zeigen(Me, _Style)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EditBox
        Inherits System.Windows.Forms.TextBox
        Implements ISupportInitialize
        Private _Style As EditBoxStyle

        Public Sub New()
            Style = New EditBoxStyle
        End Sub

        Public Property Description As Object
        Public Property HintText As String
        Public Property LeftMark As Mark = New Mark
        Public Property RightMark As Mark = New Mark
        Public Property ScreenTip As ScreenTip
        Public Property StickyLabel As StickyLabel

        Public Property Style As EditBoxStyle
            Get
                Return _Style
            End Get
            Set(value As EditBoxStyle)
                If _Style IsNot Nothing Then RemoveHandler _Style.Geaendert, AddressOf StilZeigen
                _Style = value
                If _Style IsNot Nothing Then AddHandler _Style.Geaendert, AddressOf StilZeigen
                StilZeigen(Nothing, Nothing)
            End Set
        End Property

        Private Sub StilZeigen(sender As Object, e As EventArgs)
            StilHilfe.Zeigen(Me, _Style)
        End Sub

        ''' <summary>A multiline box gives its lines with CR+LF, as the Windows edit control does (Mono joins them with LF).</summary>
        Public Overrides Property Text As String
            Get
                If Multiline Then Return MyBase.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckBox
        Inherits System.Windows.Forms.CheckBox
        Private _Style As CheckBoxStyle

        Public Property Description As Object

        Public Property Style As CheckBoxStyle
            Get
                Return _Style
            End Get
            Set(value As CheckBoxStyle)
                _Style = value
                If value IsNot Nothing AndAlso value.LabelStyle IsNot Nothing AndAlso value.LabelStyle.Font IsNot Nothing Then Font = value.LabelStyle.Font
            End Set
        End Property

        ''' <summary>Gleich Checked.</summary>
        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property
    End Class

    Public Class RadioButton
        Inherits System.Windows.Forms.RadioButton
        Implements ISupportInitialize

        Public Property Description As Object
        Public Property Style As CheckBoxStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Implements ISupportInitialize

        Public Property Description As Object
        Public Property LeftMark As Mark = New Mark
        Public Property RightMark As Mark = New Mark
        Public Property ScreenTip As ScreenTip
        Public Property StickyLabel As StickyLabel
        Public Property Style As ComboBoxStyle

        ''' <summary>Anzahl sichtbarer Einträge der Auswahlliste.</summary>
        Public Property DropDownVisibleItems As Integer
            Get
                Return MaxDropDownItems
            End Get
            Set(value As Integer)
                MaxDropDownItems = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Zahleneingabe; NumericUpDown bringt BeginInit/EndInit selbst mit.</summary>
    Public Class SpinEditBox
        Inherits System.Windows.Forms.NumericUpDown

        Public Property Description As Object
        Public Property LeftMark As Mark = New Mark
        Public Property RightMark As Mark = New Mark
        Public Property Prefix As String = ""
        Public Property Suffix As String = ""
        Public Property ScreenTip As ScreenTip
        Public Property StickyLabel As StickyLabel
        Public Property Style As SpinEditBoxStyle
    End Class

    Public Class GroupBox
        Inherits System.Windows.Forms.GroupBox
        Private _Style As GroupBoxStyle

        Public Property Style As GroupBoxStyle
            Get
                Return _Style
            End Get
            Set(value As GroupBoxStyle)
                _Style = value
                If value IsNot Nothing AndAlso value.Font IsNot Nothing Then Font = value.Font
            End Set
        End Property
    End Class

    Public Class TabPage
        Inherits System.Windows.Forms.TabPage
        Public Property Style As TabControlStyle
    End Class

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl
        Implements ISupportInitialize

        Public Sub New()
            Pages = New PageCollection(Me)
        End Sub

        Public Property Style As TabControlStyle
        Public ReadOnly Property Pages As PageCollection

        ''' <summary>Die Seiten des Registers (dieselben wie TabPages).</summary>
        Public Class PageCollection
            Implements IEnumerable
            Private ReadOnly _Owner As TabControl

            Friend Sub New(owner As TabControl)
                _Owner = owner
            End Sub

            ''' <summary>Fügt die Seiten an; schon enthaltene Seiten bleiben, wo sie sind.</summary>
            Public Sub AddRange(pages As TabPage())
                For Each p In pages
                    If Not _Owner.TabPages.Contains(p) Then _Owner.TabPages.Add(p)
                Next
            End Sub

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return _Owner.TabPages.GetEnumerator()
            End Function
        End Class

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Trennlinie: eine waagerechte, vertiefte Linie in der Mitte.</summary>
    Public Class Divider
        Inherits System.Windows.Forms.Control

        Public Property Style As DividerStyle

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, y, Width, y)
            e.Graphics.DrawLine(SystemPens.ControlLightLight, 0, y + 1, Width, y + 1)
        End Sub
    End Class

    Public Class SystemProgressBar
        Inherits System.Windows.Forms.ProgressBar
        Public Sub New()
            SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
        End Sub
    End Class

End Namespace
