' Stand-in for DevExpress v14.2 (DevExpress.XtraBars), written from the callers and public documentation
' (not DevExpress sources). At EndInit the BarManager turns its main menu bar into a MenuStrip and its
' status bar into a StatusStrip, placed in the matching BarDockControl.
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Class StateAppearances
        Public ReadOnly Property Normal As New AppearanceObject
        Public ReadOnly Property Hovered As New AppearanceObject
        Public ReadOnly Property Pressed As New AppearanceObject
        Public ReadOnly Property Disabled As New AppearanceObject
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A command; each place it is linked shows as a ToolStripItem that follows Caption and Normal appearance.</summary>
    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private ReadOnly _links As New List(Of ToolStripItem)
        Public Property Id As Integer
        Public Property Name As String
        Public Property Glyph As Image
        Public Property AllowRightClickInMenu As Boolean = True
        Public Property Alignment As BarItemLinkAlignment
        Public ReadOnly Property ItemAppearance As New StateAppearances
        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            AddHandler ItemAppearance.Normal.Changed, Sub() _links.ForEach(AddressOf Apply)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                _links.ForEach(AddressOf Apply)
            End Set
        End Property

        ''' <summary>Raises ItemClick, as clicking the item does.</summary>
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Sub AddLink(t As ToolStripItem)
            _links.Add(t)
            If Alignment = BarItemLinkAlignment.Right Then t.Alignment = ToolStripItemAlignment.Right
            Apply(t)
        End Sub

        ''' <summary>
        ''' Only Caption, Glyph, Font and BackColor reach the link here. ForeColor and the Hovered,
        ''' Pressed and Disabled appearances are ignored, and a later Glyph change does not update
        ''' links, unlike in DevExpress.
        ''' </summary>
        Private Sub Apply(t As ToolStripItem)
            t.Text = _caption
            t.Image = Glyph
            If ItemAppearance.Normal.Font IsNot Nothing Then t.Font = ItemAppearance.Normal.Font
            If Not ItemAppearance.Normal.BackColor.IsEmpty Then t.BackColor = ItemAppearance.Normal.BackColor
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property ButtonStyle As BarButtonStyle
        Public Property DropDownControl As PopupMenu
        Public Property ActAsDropDown As Boolean
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        ''' <summary>
        ''' The paint style is ignored here, so the link shows its caption and glyph as usual.
        ''' DevExpress uses it to choose how that link is drawn.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
        End Sub
        ''' <summary>Designer form; only the item and the first flag (a group start) are used.</summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, flag2 As Boolean, flag3 As Boolean, width As Integer, extra As Object, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class BarOptions
        Public Property DrawBorder As Boolean = True
        Public Property MinHeight As Integer
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatLocation As Point
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property BarAppearance As New StateAppearances
    End Class

    Public Class MenuAppearance
        Public ReadOnly Property AppearanceMenu As New StateAppearances
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property MenuAppearance As New MenuAppearance

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarDockControl
        Inherits Panel
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Builds a strip for each bar in the dock control on the bar's side (or on the form).</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Bars become plain ToolStrip, MenuStrip and StatusStrip controls here, and DockRow,
            ' DockCol, floating and OptionsBar have no effect. DevExpress draws its bars itself.
            For Each b In Bars
                ' Left, Right, Standalone and None all dock at the top here. DevExpress places a
                ' bar on the side its DockStyle names.
                Dim side = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                Dim strip As ToolStrip = If(b Is StatusBar, New StatusStrip With {.SizingGrip = False}, If(b Is MainMenu, New MenuStrip, New ToolStrip))
                strip.Dock = DockStyle.Fill
                If b.BarAppearance.Normal.Font IsNot Nothing Then strip.Font = b.BarAppearance.Normal.Font
                AddLinks(strip.Items, b.LinksPersistInfo, b Is StatusBar)
                Dim host As Control = DockControls.Find(Function(d) d.Dock = side)
                If host Is Nothing Then
                    host = Form
                    strip.Dock = side
                End If
                host.Controls.Add(strip)
            Next
        End Sub

        ''' <summary>A drop-down item opens its PopupMenu's links; any other item raises ItemClick when clicked.</summary>
        Private Sub AddLinks(items As ToolStripItemCollection, links As List(Of LinkPersistInfo), status As Boolean)
            For Each l In links
                Dim item = l.Item
                If l.BeginGroup Then items.Add(New ToolStripSeparator)
                Dim t As ToolStripItem = If(status, New ToolStripStatusLabel, New ToolStripMenuItem)
                Dim pop = If(TypeOf item Is BarButtonItem, DirectCast(item, BarButtonItem).DropDownControl, Nothing)
                ' An item with a DropDownControl never raises ItemClick here, whatever its
                ' ButtonStyle or ActAsDropDown. In DevExpress, a DropDown button that does not act
                ' as a drop-down still raises it from its main part.
                If pop IsNot Nothing Then
                    AddLinks(DirectCast(t, ToolStripMenuItem).DropDownItems, pop.LinksPersistInfo, False)
                Else
                    AddHandler t.Click, Sub() item.PerformClick()
                End If
                items.Add(t)
                item.AddLink(t)
            Next
        End Sub
    End Class
End Namespace
