' Stand-in for the Divelements SandRibbon control library, which no package registry serves.
' It holds only the types and members that DataGet2 calls, drawn with plain Windows Forms
' controls: no theming and no ribbon painting. Every widget is a small flow panel around the
' plain control that does its job, so the program can be used by a person.
Imports WF = System.Windows.Forms

Public Enum Alignment
    Left
    Right
End Enum

Public Enum AutoToggleType
    None
    Check
End Enum

Public Enum ItemJustification
    Near
    Far
End Enum

Public Enum LayoutDirection
    Horizontal
    Vertical
End Enum

Public Enum TextContentRelation
    ImageBesideText
    ImageAboveText
End Enum

Public Class SuperToolTip
    Public ReadOnly Title As String
    Public ReadOnly Text As String
    Public Sub New(ByVal title As String, Optional ByVal text As String = "")
        Me.Title = title
        Me.Text = text
    End Sub
End Class

''' <summary>Items of a chunk, strip, tab or menu; items land on the host panel when it has one.</summary>
Public Class WidgetCollection
    Inherits System.Collections.ObjectModel.Collection(Of WidgetBase)
    Private ReadOnly host As WF.Control
    Friend Sub New(ByVal host As WF.Control)
        Me.host = host
    End Sub
    Public Sub AddRange(ByVal items As WidgetBase())
        For Each item As WidgetBase In items
            Add(item)
        Next
    End Sub
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As WidgetBase)
        MyBase.InsertItem(index, item)
        If host IsNot Nothing Then host.Controls.Add(item)
    End Sub
End Class

Public Class WidgetBase
    Inherits WF.FlowLayoutPanel
    ''' <summary>
    ''' Only SuperToolTip's Title is ever used, as the text of a Button that has none. The tooltip
    ''' is never shown on hover, as the library's super tooltips are.
    ''' </summary>
    Public Property ToolTip As SuperToolTip
    Public Property LabelAlignment As Alignment
    Public Property TextContentRelation As TextContentRelation
    Public Overridable Property Image As Image
    Public Sub New()
        AutoSize = True
        AutoSizeMode = WF.AutoSizeMode.GrowAndShrink
        WrapContents = False
        Margin = New WF.Padding(1)
    End Sub
End Class

Public Class Button
    Inherits WidgetBase
    Public Event Activate As EventHandler
    Public Property AutoToggle As AutoToggleType
    Private ReadOnly inner As New WF.Button With {.AutoSize = True}
    Private isChecked As Boolean
    Public Sub New()
        Controls.Add(inner)
        AddHandler inner.Click, Sub() PerformActivate()
    End Sub
    Public Property Checked As Boolean
        Get
            Return isChecked
        End Get
        Set(ByVal value As Boolean)
            isChecked = value
            inner.BackColor = If(value, SystemColors.ControlDark, SystemColors.Control)
        End Set
    End Property
    Public Overrides Property Image As Image
        Get
            Return inner.Image
        End Get
        Set(ByVal value As Image)
            inner.Image = value
        End Set
    End Property
    ''' <summary>What a click does: a Check button toggles first, then Activate is raised.</summary>
    Public Sub PerformActivate()
        If AutoToggle = AutoToggleType.Check Then Checked = Not Checked
        RaiseEvent Activate(Me, EventArgs.Empty)
    End Sub
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        inner.Text = Text
    End Sub
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' A toolbar button with no text shows its tooltip title instead.
        If Text = "" AndAlso ToolTip IsNot Nothing Then inner.Text = ToolTip.Title
    End Sub
End Class

Public Class MainMenuItem
    Inherits Button
End Class

Public Class Label
    Inherits WidgetBase
    Private ReadOnly inner As New WF.Label With {.AutoSize = True, .Margin = New WF.Padding(3, 4, 3, 0)}
    Public Sub New()
        Controls.Add(inner)
    End Sub
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        inner.Text = Text
    End Sub
End Class

Public Class CheckBox
    Inherits WidgetBase
    Public Event CheckedChanged As EventHandler
    Private ReadOnly inner As New WF.CheckBox With {.AutoSize = True}
    Public Sub New()
        Controls.Add(inner)
        AddHandler inner.CheckedChanged, Sub() RaiseEvent CheckedChanged(Me, EventArgs.Empty)
    End Sub
    Public Property Checked As Boolean
        Get
            Return inner.Checked
        End Get
        Set(ByVal value As Boolean)
            inner.Checked = value
        End Set
    End Property
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        inner.Text = Text
    End Sub
End Class

Public Class WindowsComboBox
    Inherits WidgetBase
    Public Event SelectedIndexChanged As EventHandler
    Private ReadOnly caption As New WF.Label With {.AutoSize = True, .Margin = New WF.Padding(3, 6, 3, 0)}
    Private ReadOnly inner As New WF.ComboBox With {.DropDownStyle = WF.ComboBoxStyle.DropDownList}
    Public Sub New()
        Controls.Add(caption)
        Controls.Add(inner)
        AddHandler inner.SelectedIndexChanged, Sub() RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub
    Public ReadOnly Property Items As WF.ComboBox.ObjectCollection
        Get
            Return inner.Items
        End Get
    End Property
    Public Property SelectedIndex As Integer
        Get
            Return inner.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            inner.SelectedIndex = value
        End Set
    End Property
    Public Property ControlWidth As Integer
        Get
            Return inner.Width
        End Get
        Set(ByVal value As Integer)
            inner.Width = value
        End Set
    End Property
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        caption.Text = Text
    End Sub
End Class

Public Class Slider
    Inherits WidgetBase
    Public Event ValueChanged As EventHandler
    Public Property TextSpace As Integer
    Private ReadOnly inner As New WF.TrackBar With {.AutoSize = False, .Height = 20, .Width = 120, .TickStyle = WF.TickStyle.None}
    Private ReadOnly caption As New WF.Label With {.AutoSize = True, .Margin = New WF.Padding(3, 4, 3, 0)}
    Public Sub New()
        Controls.Add(inner)
        Controls.Add(caption)
        AddHandler inner.ValueChanged, Sub() RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub
    Public Property Minimum As Integer
        Get
            Return inner.Minimum
        End Get
        Set(ByVal value As Integer)
            inner.Minimum = value
        End Set
    End Property
    Public Property Maximum As Integer
        Get
            Return inner.Maximum
        End Get
        Set(ByVal value As Integer)
            inner.Maximum = value
        End Set
    End Property
    ''' <summary>A value outside Minimum..Maximum is brought to the nearer end.</summary>
    Public Property Value As Integer
        Get
            Return inner.Value
        End Get
        Set(ByVal value As Integer)
            inner.Value = Math.Max(inner.Minimum, Math.Min(inner.Maximum, value))
        End Set
    End Property
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        caption.Text = Text
    End Sub
End Class

Public Class ProgressBar
    Inherits WidgetBase
    Private ReadOnly inner As New WF.ProgressBar With {.Width = 150, .Height = 16}
    Public Sub New()
        Controls.Add(inner)
    End Sub
    Public Property Value As Integer
        Get
            Return inner.Value
        End Get
        Set(ByVal value As Integer)
            inner.Value = Math.Max(inner.Minimum, Math.Min(inner.Maximum, value))
        End Set
    End Property
    Public Property Maximum As Integer
        Get
            Return inner.Maximum
        End Get
        Set(ByVal value As Integer)
            inner.Maximum = value
        End Set
    End Property
End Class

''' <summary>A framed group of items with its caption below; FurtherOptions adds a small button.</summary>
Public Class RibbonChunk
    Inherits WidgetBase
    Public Event ShowFurtherOptions As EventHandler
    Public Property CenterLayout As Boolean = True
    Public Property ItemJustification As ItemJustification
    Public Property ItemSpacing As Integer
    Private ReadOnly itemPanel As New WF.FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
    Private ReadOnly caption As New WF.Label With {.AutoSize = True, .ForeColor = SystemColors.GrayText}
    Private ReadOnly furtherButton As New WF.Button With {.Text = "...", .Width = 28, .Height = 22}
    Public ReadOnly Items As New WidgetCollection(itemPanel)
    Public Sub New()
        FlowDirection = WF.FlowDirection.TopDown
        BorderStyle = WF.BorderStyle.FixedSingle
        Dim bottom As New WF.FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        bottom.Controls.Add(caption)
        bottom.Controls.Add(furtherButton)
        Controls.Add(itemPanel)
        Controls.Add(bottom)
        AddHandler furtherButton.Click, Sub() RaiseEvent ShowFurtherOptions(Me, EventArgs.Empty)
    End Sub
    Public Property FurtherOptions As Boolean
        Get
            Return furtherButton.Visible
        End Get
        Set(ByVal value As Boolean)
            furtherButton.Visible = value
        End Set
    End Property
    Public Property LayoutDirection As LayoutDirection
        Get
            Return If(itemPanel.FlowDirection = WF.FlowDirection.TopDown, LayoutDirection.Vertical, LayoutDirection.Horizontal)
        End Get
        Set(ByVal value As LayoutDirection)
            itemPanel.FlowDirection = If(value = LayoutDirection.Vertical, WF.FlowDirection.TopDown, WF.FlowDirection.LeftToRight)
        End Set
    End Property
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        caption.Text = Text
    End Sub
End Class

Public Class QuickAccessToolBar
    Inherits WidgetBase
    Public ReadOnly Items As New WidgetCollection(Me)
End Class

''' <summary>
''' The exit, options and recent-documents properties are stored but never read. The menu that
''' Ribbon opens lists only Items, so this stub has no exit or options entry, unlike the library's
''' application menu.
''' </summary>
Public Class ApplicationMenu
    Inherits System.ComponentModel.Component
    Public ReadOnly Items As New WidgetCollection(Nothing)
    Public Property Enabled As Boolean = True
    Public Property DisplayAreaVisible As Boolean
    Public Property ExitButtonImage As Image
    Public Property ExitButtonText As String
    Public Property OptionsButtonImage As Image
    Public Property OptionsButtonText As String
    Public Property OptionsButtonVisible As Boolean
    Public Property RecentDocumentsHeading As String
End Class

Public Class StatusBarStrip
    Inherits System.ComponentModel.Component
    Public ReadOnly Items As New WidgetCollection(Nothing)
End Class

Public Class RibbonManager
    Inherits System.ComponentModel.Component
    Public Property OwnerForm As WF.Form
    Public Property Renderer As Rendering.RibbonRenderer
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        container.Add(Me)
    End Sub
End Class

''' <summary>One page of the ribbon, shown when its header button is clicked.</summary>
Public Class RibbonTab
    Inherits WF.FlowLayoutPanel
    Public Property Manager As RibbonManager
    Public ReadOnly Chunks As New WidgetCollection(Me)
    Public Sub New()
        WrapContents = False
        AutoScroll = True
    End Sub
End Class

''' <summary>A header row (application menu, tab buttons, quick access toolbar) over the shown tab.</summary>
Public Class Ribbon
    Inherits WF.Panel
    Public Property AllowMinimize As Boolean
    Public Property ApplicationImage As Image
    Public Property ApplicationToolTip As SuperToolTip
    Public Property AutoContextMenu As Boolean
    Public Property ChunkAreaSize As Integer
    Public Property HelpVisible As Boolean
    Public Property Manager As RibbonManager
    Public Property ToolBarPosition As Integer
    Private ReadOnly header As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Top, .Height = 30, .WrapContents = False}
    Private ReadOnly menuButton As New WF.Button With {.Text = "Menü", .AutoSize = True}
    Private applicationMenuValue As ApplicationMenu
    Private toolBarValue As QuickAccessToolBar

    Public Sub New()
        Dock = WF.DockStyle.Top
        ' Room for the header, a chunk of three rows and the tab's scroll bar.
        MinimumSize = New Size(0, 170)
        header.Controls.Add(menuButton)
        Controls.Add(header)
        AddHandler menuButton.Click, AddressOf ShowApplicationMenu
    End Sub

    Public Property ApplicationMenu As ApplicationMenu
        Get
            Return applicationMenuValue
        End Get
        Set(ByVal value As ApplicationMenu)
            applicationMenuValue = value
            menuButton.Enabled = value IsNot Nothing AndAlso value.Enabled
        End Set
    End Property

    Public Property ToolBar As QuickAccessToolBar
        Get
            Return toolBarValue
        End Get
        Set(ByVal value As QuickAccessToolBar)
            toolBarValue = value
            header.Controls.Add(value)
        End Set
    End Property

    Private Sub ShowApplicationMenu(ByVal sender As Object, ByVal e As EventArgs)
        Dim menu As New WF.ContextMenuStrip
        For Each item As Button In applicationMenuValue.Items
            menu.Items.Add(item.Text, item.Image, Sub() item.PerformActivate())
        Next
        menu.Show(menuButton, 0, menuButton.Height)
    End Sub

    Protected Overrides Sub OnControlAdded(ByVal e As WF.ControlEventArgs)
        MyBase.OnControlAdded(e)
        Dim tab As RibbonTab = TryCast(e.Control, RibbonTab)
        If tab Is Nothing Then Return
        tab.Dock = WF.DockStyle.Fill
        tab.BringToFront()
        Dim tabButton As New WF.Button With {.Text = tab.Text, .AutoSize = True}
        AddHandler tabButton.Click, Sub() SelectTab(tab)
        AddHandler tab.TextChanged, Sub() tabButton.Text = tab.Text
        header.Controls.Add(tabButton)
        If toolBarValue IsNot Nothing Then header.Controls.SetChildIndex(toolBarValue, header.Controls.Count - 1)
        ' The first tab added is the one shown at start.
        tab.Visible = Controls.OfType(Of RibbonTab).Count = 1
    End Sub

    Private Sub SelectTab(ByVal selected As RibbonTab)
        For Each tab As RibbonTab In Controls.OfType(Of RibbonTab)
            tab.Visible = tab Is selected
        Next
    End Sub
End Class

Public Class StatusBar
    Inherits WF.FlowLayoutPanel
    Public Property ExtendedStrip As StatusBarStrip
    Public Property Manager As RibbonManager
    Public Property LocalRenderer As Rendering.RibbonRenderer
    Private mainStripValue As StatusBarStrip
    Public Sub New()
        Dock = WF.DockStyle.Bottom
        Height = 24
        WrapContents = False
    End Sub
    Public Property MainStrip As StatusBarStrip
        Get
            Return mainStripValue
        End Get
        Set(ByVal value As StatusBarStrip)
            mainStripValue = value
            For Each item As WidgetBase In value.Items
                Controls.Add(item)
            Next
        End Set
    End Property
End Class

''' <summary>A plain form whose title is made of WindowText and ApplicationText.</summary>
Public Class RibbonForm
    Inherits WF.Form
    Public Property LocalRenderer As Rendering.RibbonRenderer
    Private applicationTextValue As String = ""
    Private windowTextValue As String = ""
    Public Property ApplicationText As String
        Get
            Return applicationTextValue
        End Get
        Set(ByVal value As String)
            applicationTextValue = value
            UpdateTitle()
        End Set
    End Property
    Public Property WindowText As String
        Get
            Return windowTextValue
        End Get
        Set(ByVal value As String)
            windowTextValue = value
            UpdateTitle()
        End Set
    End Property
    Private Sub UpdateTitle()
        If windowTextValue <> "" AndAlso applicationTextValue <> "" Then
            Text = windowTextValue & " - " & applicationTextValue
        Else
            Text = windowTextValue & applicationTextValue
        End If
    End Sub
End Class

Namespace Rendering
    Public Enum Office2007ColorScheme
        Blue
    End Enum

    Public Class RibbonRenderer
        Public Property ColorScheme As Office2007ColorScheme
    End Class
End Namespace
