' Declares the main window of a podcast player: the designer-created panels, lists, timers, tray
' menu items and custom player controls, along with the form's own state for dragging, volume
' display, docking, fading, skin colors and feed data. The constructor builds every control
' through InitializeComponent, and Dispose releases the designer's component container before the
' base form tears down its window. Apart from the constructor and Dispose, nothing here acts on
' these fields; they only hold state for other code in the class.
Option Explicit On
Imports System.Net
Imports System.Drawing
Imports PorCastPlayerControls
Imports System.Timers
Imports rss

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it assigns them, and any use before then throws a null reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only created when the designer adds non-visual components, so it can be
        ' Nothing; it is disposed only on an explicit Dispose call, never from the finalizer path
        ' where disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container existed, so the form's handle and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses bind to them; assigning a new object to
    ''' one of these fields moves its handlers to that object.
    ''' </summary>
    Friend WithEvents pnlEpisodes As System.Windows.Forms.Panel
    Friend WithEvents cboFeedList As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPodCasts As System.Windows.Forms.Panel
    Friend WithEvents lblbtnDeleteFeed As System.Windows.Forms.Label
    Friend WithEvents lblbtnAddFeed As System.Windows.Forms.Label
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents cbsetAutoDock As System.Windows.Forms.CheckBox
    Friend WithEvents cbsetShowOnStartup As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbsetUsAlbumArtAsBackground As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbsetOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents cbsetOpactity As System.Windows.Forms.CheckBox
    Friend WithEvents cbsetAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents pnlNowPlaying As System.Windows.Forms.Panel
    Friend WithEvents pbVolume As System.Windows.Forms.PictureBox
    Friend WithEvents pnlProgressBack As System.Windows.Forms.Panel
    Friend WithEvents pbProgress1 As System.Windows.Forms.PictureBox
    Friend WithEvents PpbImage As System.Windows.Forms.PictureBox
    Friend WithEvents tmrPosition As System.Windows.Forms.Timer
    Friend WithEvents pbLoadProgress As System.Windows.Forms.PictureBox
    Friend WithEvents tmrRefreshPlaying As System.Windows.Forms.Timer
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmnusTray As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PodCastsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EpisodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NowPlayingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents PlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PauseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolumeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MuteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents RPGToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MugglesInteractToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cbsetHideOnLink As CheckBox
    Friend WithEvents tbsetDockDistance As TrackBar
    Friend WithEvents Label5 As Label
    Friend WithEvents tmrFade As System.Windows.Forms.Timer
    Friend WithEvents cbSetFading As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents PlayControl As PlayControls
    Friend WithEvents llbsetCheckForUpdates As LinkLabel
    Friend WithEvents lblsetBackColor As Label
    Friend WithEvents pbsetBackColor As PictureBox
    Friend WithEvents pbResNewBack As PictureBox
    Friend WithEvents lstEpisodes As CListBox
    Friend WithEvents ErrorViewControl1 As ErrorViewControl
    Friend WithEvents txtCopyright As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lstPodCasts As CListBox

#Region "Declarations"

#Region "Movement"
    Dim MousePos As Point
    Dim MouseIsDown As Boolean
    Dim MouseDragDown As Boolean
    Dim VolumeDragDown As Boolean
    Dim VolumeHideTicks As Integer
    ''' <summary>
    ''' This flag is the only one in this group initialized explicitly; the other Booleans start
    ''' False and VolumeHideTicks starts at 0 by default.
    ''' </summary>
    Dim VolumeHideCounting As Boolean = False
    Dim MouseOverVolume As Boolean

#End Region

    Private DownloadFileName As String
    Private AutoDock As Boolean = False
    Private HideOnLink As Boolean
    Private DockDistanceLevel As Integer
    ''' <summary>
    ''' A VB array bound of 5 gives six slots, indexes 0 through 5, and each slot holds Nothing
    ''' until something assigns a panel to it.
    ''' </summary>
    Public PanelArray(5) As Panel
    Public PlayingTitle As String
    Public WebsitePath As String
    ''' <summary>
    ''' Each Form1 instance creates its own reader when the form is constructed, so readers are
    ''' never shared between forms.
    ''' </summary>
    Private RSS1 As New RSSReader
    Private PlayArrayNum As Integer
    Private FadeType As FormFadeTypes
    Private FadeStart As Double
    Private FadeEnd As Double
    ''' <summary>
    ''' The field has the same name as its type; New NowPodCast_() still resolves to the type, so
    ''' one instance is created per form.
    ''' </summary>
    Private NowPodCast_ As New NowPodCast_()
#End Region

#Region "Members"
    Private PodCastCollection As PodCasts
    Private RatingsCollection As Ratings
    Private isBusy As Boolean
    ''' <summary>
    ''' LastIndex starts at 0, which is also the first valid list index.
    ''' </summary>
    Private LastIndex As Integer = 0
    Private DropisDown As Boolean = False
#End Region

#Region "Skin Varibles"
    ''' <summary>
    ''' The Opening and Closing colors are paired by role, font or back, and DD_BackClosing is an
    ''' opaque light gray whose red, green and blue are all 224.
    ''' </summary>
    Dim DD_FontOpening As Color = Color.DarkBlue
    Dim DD_FontClosing As Color = Color.Black
    Dim DD_BackOpening As Color = Color.WhiteSmoke
    Dim DD_BackClosing As Color = Color.FromArgb(255, 224, 224, 224)
    Private CurrentSkinName As String
#End Region

#Region "Accessors"
    ''' <summary>
    ''' The picture box is created with the form but not added to any control collection here, so it
    ''' is not shown until something adds it.
    ''' </summary>
    Public ABox As New PictureBox
#End Region

#Region "Events"
    Dim rssFeed As New rss.rssFeed

    ''' <summary>
    ''' Raising this event with no subscribers does nothing, so handlers are optional.
    ''' </summary>
    Public Event MouseIsDownOnColor As MouseIsDownOnColorEventHandler

#End Region

End Class
