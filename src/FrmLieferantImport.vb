' Declares a Windows Forms window and the state it keeps, and handles its creation and disposal.
' The controls include a timer, a status grid with an image list, two progress bars with labels,
' several buttons, and check boxes, plus background workers named after separate stages. Declaring
' them WithEvents lets methods elsewhere in the class attach to their events through Handles
' clauses. Alongside the controls the form keeps a start counter, a start time and
' case-insensitive string sets for statistics.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TimerStartImport As System.Windows.Forms.Timer
    Friend WithEvents DGVStatus As System.Windows.Forms.DataGridView
    Friend WithEvents ILAblauf As System.Windows.Forms.ImageList
    Friend WithEvents PBar1 As PureComponents.EntrySet.Controls.SystemProgressBar
    Friend WithEvents PBar2 As PureComponents.EntrySet.Controls.SystemProgressBar
    ''' <summary>
    ''' Each BackgroundWorker is a separate WithEvents field, so reassigning one detaches handlers
    ''' from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents BGWDownload As System.ComponentModel.BackgroundWorker

    Friend WithEvents BGWReorganisieren As System.ComponentModel.BackgroundWorker
    Friend WithEvents BGWPreislisteImport As System.ComponentModel.BackgroundWorker
    Friend WithEvents BGWBilder As System.ComponentModel.BackgroundWorker
    Friend WithEvents BGWDokumente As System.ComponentModel.BackgroundWorker
    Friend WithEvents BGWStueckliste As System.ComponentModel.BackgroundWorker
    Friend WithEvents BGWZubehoer As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblPBar1 As System.Windows.Forms.Label
    Friend WithEvents lblPBar2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BGWReorgMatching As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblLiefKuerzel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLiefKuerzelLabel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLiefname As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLieferantnameLabel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLiefID As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLiefIDLabel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents Paneloben As System.Windows.Forms.Panel
    Friend WithEvents CmdSchliessen As System.Windows.Forms.Button
    Friend WithEvents CmdAbbruch As System.Windows.Forms.Button
    Friend WithEvents CmdStartImport As System.Windows.Forms.Button
    Friend WithEvents CmdZwischenablage As System.Windows.Forms.Button
    Friend WithEvents LblAbbruch As System.Windows.Forms.Label
    Friend WithEvents chkDownload As System.Windows.Forms.CheckBox
    Friend WithEvents chkReorgMatching As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreisliste As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreislisteSperren As System.Windows.Forms.CheckBox
    Friend WithEvents chkBilder As System.Windows.Forms.CheckBox
    Friend WithEvents chkDokumente As System.Windows.Forms.CheckBox
    Friend WithEvents chkStueckliste As System.Windows.Forms.CheckBox
    Friend WithEvents chkZubehoer As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' ReadOnly, so beyond this initial 0 it can only be assigned inside a constructor.
    ''' </summary>
    Private ReadOnly LParameter_ID As Integer = 0
    ' Counter für Startmeldung
    Dim StartCounter As Integer = 10
    ' Variable für die Differenzzeitmessung

    ''' <summary>
    ''' Zeitpunkt  beim einem Start als Startzeit_Vorgang festhalten
    ''' </summary>
    Dim Startzeit_Vorgang As Double = Microsoft.VisualBasic.Timer

    '========Variblen für Statistik========
    Private ReadOnly Statistik_NeueArtikel As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' OrdinalIgnoreCase makes keys differing only in letter case one entry, and a repeated Add
    ''' returns False, so each key is counted once per set.
    ''' </summary>
    Private ReadOnly Statistik_GeänderteArtikel As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Statistik_unveränderteArtikel As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Statistik_NichtUebernehmen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Statistik_GesperrteArtikel As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Starts False, so nothing is set for this option until code changes it.
    ''' </summary>
    Private PreislisteMitSperren As Boolean = False

    ''' <summary>
    ''' Field initializers above run before InitializeComponent, so they cannot rely on the controls
    ''' existing yet.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created nothing needing the container,
            ' and disposing is False on a finalizer call, when other managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form still releases its handle even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
