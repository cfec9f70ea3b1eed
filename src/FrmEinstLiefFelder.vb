' Declares the controls of a Windows Forms form, mostly PureComponents EntrySet labels, edit
' boxes, check boxes, buttons and a LightGrid, together with standard panels, combo boxes, a text
' box and an image list. The constructor builds the form through InitializeComponent, and Dispose
' releases the designer's component container before the base form.
Option Explicit On
Option Infer Off
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler with a Handles clause is attached when
    ''' the field is assigned and detached when it is replaced; Friend lets code in the same
    ''' assembly reach the controls.
    ''' </summary>
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLOKALDATEIFelderVar As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLOKALDATEIFelderQUOTE As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLOKALDATEIFelderQUOTE As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblLOKALDATEIFelderCode As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLOKALDATEIFelderTRENNER As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokaldateiFelderTyp As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokaldateiFelder As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkLokaldateiFelderHasHeader As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents cmdPreislisteVorschau As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtLOKALDATEIFelderTRENNER As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdLokaldateiFelder As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtLokaldateiFelder As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtFeldzuweisung As TextBox
    Friend WithEvents lblFunktionen As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkFeldNoUpdate As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblVorschau As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdLL_FX As PureComponents.EntrySet.Controls.Button
    Friend WithEvents DGVFelder As PureComponents.EntrySet.Lists.LightGrid
    Friend WithEvents cmdFeldlisteAktualisieren As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblID As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkInaktiv As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblVorschau_Hinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents PanelOben As Panel
    Friend WithEvents cmdCheckAllForErrors As Button
    Friend WithEvents lblFeldbeschreibung As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblFeldtyp As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblFeldname As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblZieltabelle As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblFeldlaenge As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdMagicButton As PureComponents.EntrySet.Controls.Button
    Friend WithEvents chkGesperrt As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents cmdArtikUebernehmen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtArtikUebernehmen As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblArtikUebernehmen As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkUnterschied As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents cmdinaktivsetzen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblVorgabe As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdKleinGroß As PureComponents.EntrySet.Controls.Button
    Friend WithEvents ImageListKleinGroß As ImageList
    Friend WithEvents ComboLOKALDATEIFelderVar As ComboBox
    Friend WithEvents ComboLOKALDATEIFelderCode As ComboBox
    Friend WithEvents ComboLokaldateiFelderTyp As ComboBox
    Friend WithEvents PanelGrid As Panel
    Friend WithEvents PanelDatei As Panel

    ''' <summary>
    ''' ReadOnly fixes only the reference, so the table's entries can still be added and removed;
    ''' being a non-generic Hashtable, its keys and values are typed as Object.
    ''' </summary>
    Private ReadOnly HashSpaltenindex As New Hashtable
    Private ReadOnly LetztesZielFeld As String = ""
    ''' <summary>
    ''' Dim at class level is private, so both flags are visible only inside this class and start as
    ''' False.
    ''' </summary>
    Dim Ist_Pflichtfeld As Boolean = False
    Dim LupenFeldercheck As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing, with
    ''' no handlers attached, until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container can be Nothing when no component was registered with it, and when
            ' disposing is False the call comes from finalization, so managed objects are left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
