' A small working stand-in for DevExpress.XtraBars, which can't be had here. At EndInit the BarManager
' builds a MenuStrip (MainMenu bar) and a StatusStrip (StatusBar bar) on its Form from the bars' links;
' Caption, Enabled and Visibility changes of an item are passed on to its menu entries.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public MustInherit Class BarItem
        Inherits Component

        Protected ReadOnly Links As New List(Of ToolStripItem)
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property ImageIndex As Integer = -1
        Friend Manager As BarManager
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                For Each l In Links
                    l.Text = value
                Next
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each l In Links
                    l.Enabled = value
                Next
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                For Each l In Links
                    l.Visible = IsShown()
                Next
            End Set
        End Property

        Private Function IsShown() As Boolean
            Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
        End Function

        ''' <summary>A new menu or status-bar entry for this item.</summary>
        Friend Function CreateLink(inStatusBar As Boolean) As ToolStripItem
            Dim l = NewEntry(inStatusBar)
            l.Text = _caption
            l.Name = Name
            l.Enabled = _enabled
            l.Visible = IsShown()
            Dim imgs = If(Manager Is Nothing, Nothing, Manager.Images)
            ' The image is read only when the link is made, so a later change to ImageIndex or to
            ' the collection does not reach an existing entry, unlike the library, which updates
            ' the item's glyph.
            If imgs IsNot Nothing AndAlso ImageIndex >= 0 AndAlso ImageIndex < imgs.Images.Count Then l.Image = imgs.Images(ImageIndex)
            AddHandler l.Click, Sub()
                                    If _enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
                                End Sub
            Links.Add(l)
            Return l
        End Function

        Protected Overridable Function NewEntry(inStatusBar As Boolean) As ToolStripItem
            Return If(inStatusBar, CType(New ToolStripStatusLabel, ToolStripItem), New ToolStripMenuItem)
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarListItem
        Inherits BarItem
    End Class

    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Protected Overrides Function NewEntry(inStatusBar As Boolean) As ToolStripItem
            Dim m As ToolStripDropDownItem = If(inStatusBar, CType(New ToolStripDropDownButton, ToolStripDropDownItem), New ToolStripMenuItem)
            ' The sub-item's children are read once, when its entry is made at EndInit, so links
            ' added to LinksPersistInfo afterwards never appear, unlike the library, which shows
            ' them.
            For Each li In LinksPersistInfo
                li.Item.Manager = Manager
                If li.BeginGroup Then m.DropDownItems.Add(New ToolStripSeparator)
                m.DropDownItems.Add(li.Item.CreateLink(False))
            Next
            Return m
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property TextAlignment As StringAlignment
        Public Property OwnFont As Font
        Public Property UseOwnFont As Boolean
        Public Property Width As Integer

        Protected Overrides Function NewEntry(inStatusBar As Boolean) As ToolStripItem
            Dim l As ToolStripItem
            If inStatusBar Then
                l = New ToolStripStatusLabel With {.Spring = (AutoSize = BarStaticItemSize.Spring), .TextAlign = ContentAlignment.MiddleLeft}
            Else
                l = New ToolStripLabel
            End If
            ' The font size is fixed at 9 points whatever OwnFont.Size is, and Width and
            ' TextAlignment are never used, so a status label is always left-aligned; the library
            ' honours all three.
            If UseOwnFont AndAlso OwnFont IsNot Nothing Then l.Font = New Font(OwnFont.FontFamily, 9, OwnFont.Style)
            Return l
        End Function
    End Class

    ''' <summary>A drop-down that lists the MDI children of the manager's form and activates the chosen one.</summary>
    Public Class BarMdiChildrenListItem
        Inherits BarItem

        Protected Overrides Function NewEntry(inStatusBar As Boolean) As ToolStripItem
            Dim m As ToolStripDropDownItem = If(inStatusBar, CType(New ToolStripDropDownButton, ToolStripDropDownItem), New ToolStripMenuItem)
            m.DropDownItems.Add("")
            AddHandler m.DropDownOpening, Sub()
                                              m.DropDownItems.Clear()
                                              Dim host = If(Manager Is Nothing, Nothing, TryCast(Manager.Form, Form))
                                              If host Is Nothing Then Return
                                              For Each f In host.MdiChildren
                                                  Dim child = f
                                                  m.DropDownItems.Add(child.Text, Nothing, Sub() child.Activate())
                                              Next
                                          End Sub
            Return m
        End Function
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean

        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property OptionsBar As New BarOptions
    End Class

    ''' <summary>A place holder docked on the form; the bars are shown by real strips, so it takes no room.</summary>
    Public Class BarDockControl
        Inherits Control

        Public Sub New()
            Visible = False
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property Form As Control
        Public Property Images As ImageCollection
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Form Is Nothing Then Return
            For Each it In Items
                it.Manager = Me
            Next
            For Each b In Bars
                ' Every bar other than the StatusBar or one docked at Bottom becomes a MenuStrip
                ' added to the form. DockCol, DockRow, CanDockStyle, OptionsBar and the other
                ' DockStyle values are ignored, unlike the library's docked toolbars.
                Dim status = b Is StatusBar OrElse (b IsNot MainMenu AndAlso b.DockStyle = BarDockStyle.Bottom)
                Dim strip As ToolStrip = If(status, CType(New StatusStrip, ToolStrip), New MenuStrip)
                strip.ImageScalingSize = New Size(20, 20)
                For Each li In b.LinksPersistInfo
                    li.Item.Manager = Me
                    If li.BeginGroup Then strip.Items.Add(New ToolStripSeparator)
                    strip.Items.Add(li.Item.CreateLink(status))
                Next
                Form.Controls.Add(strip)
                If b Is MainMenu AndAlso TypeOf Form Is Form Then CType(Form, Form).MainMenuStrip = CType(strip, MenuStrip)
            Next
        End Sub
    End Class

End Namespace
