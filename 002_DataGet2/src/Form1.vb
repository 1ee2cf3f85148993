' Declares the Form1 window as a ribbon form, with the public fields that hold its settings and
' download state and the designer-created controls it handles events for. The constructor runs
' InitializeComponent, which has to happen before any control field is used. Dispose releases the
' component container and then hands off to the base form. Settings live in plain public fields,
' so any code with a Form1 reference can read or change them directly, with no change
' notification. Several fields are fixed-size arrays whose declared bound is an inclusive upper
' index, so each holds one more element than the number shown.
Imports System.Net, System.IO, Microsoft.Win32, System.Xml, System.Security.Cryptography, System.Text, System.Threading
Imports System.Globalization, System.Math, Microsoft.VisualBasic.VBMath, System.Diagnostics, System.Reflection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

#Region "Deklarálások"

    Public Const Version As String = "2.09"

    ''' <summary>
    ''' Upper bound 6 gives seven Integers at indexes 0 through 6, all starting at zero.
    ''' </summary>
    Private Cell(6) As Integer

    Public oRead As StreamReader, str As Stream

    ''' <summary>
    ''' Dim at class level makes these fields Private to Form1, unlike the Public declarations
    ''' around them.
    ''' </summary>
    Dim ListViewFront As Integer, ElapsedTime As Integer

    'Beállítások változói
    Public DownloadThreads(5), SimDownloads, CurrSimDownloads, AfterDownloadDoWhat, GraphZoneX, GraphZoneY, SoundAt, NextMaintance, ConnectionSpeed, SpeedLimitSlider, PrevWindowsStat, SettingsTab, Theme As Integer

    Public RSSSearchTime, RSSFeedChannelAtStart, ScheuldeMode As Integer

    Public ProxyServerIP, ProxyServerPort, Clip, Target, TempTarget, SoundOK, SoundError, FTPUserName, FTPPassword, AntiVirusPath, AntiVirusArgs, AntiVirusFileTypes As String

    ''' <summary>
    ''' Each thread reference stays Nothing until something assigns it.
    ''' </summary>
    Public trd1, trd2, trd3 As Thread
    ''' <summary>
    ''' Both names share the Double type: currentspeed has six slots, indexes 0 to 5, the same count
    ''' as DownloadThreads above, while GraphZoneOpacity is a single value.
    ''' </summary>
    Public currentspeed(5), GraphZoneOpacity As Double
    Public StartDLAfterAdd, RunUpdateAfterClose, BubbleAfterUpload, InstantCopyToMainTance, StartWithWindows, StartMinimized, StartDLatStart, UpdaterClose, UpdateAtStart, DonTShowAtTaskBarWhenMinimized, StatusAtBorder As Boolean
    Public WatchClipboard, AfterDownload, CheckFreeSpaceBeforeDL, ScheuldeEnabled, ScheuldeStarted, PutBackInListIfDLBroke, DonTOverwriteExistingFiles, ShowBubbleAtDLFinished, AntiVirusEnabled, SpeedLimitEnabled As Boolean

    Public ProxyEnabled, AutoMaintance, NoticeNearByMaintance, ShowGraphZone, ShutdownAfterFinishedUpload, RSSFeedStart, AutomaticCellSize As Boolean

    Public MaintanceFiles As String
    ''' <summary>
    ''' Until they are assigned, these hold the minimum Date value, not Nothing.
    ''' </summary>
    Public LastMaintanceDate, ScheuldeStartTime, ScheuldeStopTime, ScheuldeStartDate, ScheuldeStopDate As Date
    Public GraphZoneGraphColor, GraphZoneBackColor, GraphZoneLabelColor As Color
    ''' <summary>
    ''' Upper bound 7 gives eight Boolean slots, indexes 0 through 7, all False at first.
    ''' </summary>
    Public ScheuldeDays(7) As Boolean

#End Region

    ''' <summary>
    ''' InitializeComponent creates and wires the controls, so any code that touches a control field
    ''' before this call would find Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no container-owned components were added. disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this control's events as soon as the
    ''' field is assigned.
    ''' </summary>
    Friend WithEvents ListView1 As DataGet2.Form1.ListViewDoubleBuffered
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ÁthelyezésListaElejéreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÁthelyezésListaVégéreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button22 As Divelements.SandRibbon.Button
    Friend WithEvents Button23 As Divelements.SandRibbon.Button
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button24 As Divelements.SandRibbon.Button
    Friend WithEvents IdőzítőToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Slider1 As Divelements.SandRibbon.Slider
    Friend WithEvents Button25 As Divelements.SandRibbon.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button26 As Divelements.SandRibbon.Button
    Friend WithEvents MainMenuItem3 As Divelements.SandRibbon.MainMenuItem
    Friend WithEvents Button27 As Divelements.SandRibbon.Button

End Class
