' Stands in for the ComponentOne ribbon (C1.Win.Ribbon / C1.Framework): form, ribbon and status bar.
Namespace C1.Win.Ribbon

Public Class C1RibbonForm
    Inherits Form
    Public Property BackgroundColor As Color
        Get
            Return BackColor
        End Get
        Set(value As Color)
            BackColor = value
        End Set
    End Property
End Class

' A bar whose controls are built once, at EndInit, after the designer has filled its collections.
Public MustInherit Class RibbonBar
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize
    Friend ReadOnly Toggles As New List(Of RibbonToggleButton)
    Public ReadOnly Property ToolTipSettings As New ToolTipSettings()

    Protected Sub New(edge As AnchorStyles)
        Anchor = edge Or AnchorStyles.Left Or AnchorStyles.Right
        BackColor = SystemColors.Control
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        If Controls.Count = 0 Then Build()
    End Sub

    Protected MustOverride Sub Build()

    ' Adds a left pane (starting with first) and a right pane at the right side to p.
    Protected Sub Panes(p As Control, left As List(Of RibbonItem), right As List(Of RibbonItem), Optional first As Control = Nothing)
        Dim l As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Dim r As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
        p.Controls.Add(l) : p.Controls.Add(r)
        If first IsNot Nothing Then l.Controls.Add(first)
        Fill(l, left, 18) : Fill(r, right, 18)
    End Sub

    Protected Sub Fill(p As Control, items As List(Of RibbonItem), sepHeight As Integer)
        If items Is Nothing Then Return
        For Each it In items
            Dim t = TryCast(it, RibbonToggleButton)
            If t IsNot Nothing Then t.Owner = Me : Toggles.Add(t)
            Dim c = it.Place()
            If TypeOf it Is RibbonSeparator Then c.Height = sepHeight
            p.Controls.Add(c)
        Next
    End Sub
End Class

' A top bar (File menu and Qat items, config items at the right), a tab strip (one page per RibbonTab) and the groups.
Public Class C1Ribbon
    Inherits RibbonBar
    Public Property ApplicationMenuHolder As RibbonApplicationMenu
    Public Property BottomToolBarHolder As RibbonBottomToolBar
    Public Property ConfigToolBarHolder As RibbonConfigToolBar
    Public Property QatHolder As RibbonQat
    Public Property TopToolBarHolder As RibbonTopToolBar
    Public ReadOnly Property Tabs As New List(Of RibbonTab)

    Public Sub New()
        MyBase.New(AnchorStyles.Top)
    End Sub

    Protected Overrides Sub Build()
        Dim body As New Panel With {.Dock = DockStyle.Fill}
        Dim pages As New TabControl With {.Dock = DockStyle.Top, .Height = 24, .ShowToolTips = True}
        Dim bar As New Panel With {.Dock = DockStyle.Top, .Height = 28}
        Controls.Add(body) : Controls.Add(pages) : Controls.Add(bar)
        Panes(bar, QatHolder?.ItemLinks, ConfigToolBarHolder?.Items, ApplicationMenuHolder?.Place())
        ' The tab pages are only headers: each tab's groups sit in a row of their own, all kept
        ' visible (so every item's control can be clicked), the selected one brought to the front.
        Dim h = Math.Max(Height - 75, 40) ' leaves room for the row's scroll bar
        For Each rt In Tabs
            Dim page = rt.Place()
            Dim row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
            page.Tag = row
            For Each g In rt.Groups
                Dim box = g.Place()
                box.Height = h : box.Margin = New Padding(3, 3, 3, 0)
                Fill(box, g.Items, h - 24)
                row.Controls.Add(box)
            Next
            body.Controls.Add(row)
            pages.TabPages.Add(page)
        Next
        AddHandler pages.SelectedIndexChanged, Sub() CType(pages.SelectedTab.Tag, Control).BringToFront()
    End Sub
End Class

Public Class C1StatusBar
    Inherits RibbonBar
    Public ReadOnly Property LeftPaneItems As New List(Of RibbonItem)
    Public ReadOnly Property RightPaneItems As New List(Of RibbonItem)

    Public Sub New()
        MyBase.New(AnchorStyles.Bottom)
    End Sub

    Protected Overrides Sub Build()
        Panes(Me, LeftPaneItems, RightPaneItems)
    End Sub
End Class

End Namespace
