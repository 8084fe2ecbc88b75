' Stands in for the ComponentOne ribbon (C1.Win.Ribbon / C1.Framework): tabs, groups, menus, toolbars, settings.
Namespace C1.Win.Ribbon

''' <summary>
''' Each tab becomes a TabPage, and each group becomes a GroupBox whose Layout handler stacks its
''' items top-down, starts a new column when the next item would pass the box's bottom, and then
''' widens the box to fit. The application menu becomes a MenuStrip holding one drop-down.
''' </summary>
Public Enum TextImageRelation
    ImageBeforeText
    ImageAboveText
End Enum

Public Enum ToolTipGradient
    None
End Enum

Public Class ToolTipSettings
    Public Property BackColor As Color
    Public Property BackgroundGradient As ToolTipGradient
    Public Property Border As Boolean
    Public Property BorderColor As Color
    Public Property Font As Font
    Public Property ForeColor As Color
    Public Property InitialDelay As Integer
    Public Property ReshowDelay As Integer
    Public Property Shadow As Boolean
End Class

Public Class RibbonTab
    Inherits RibbonItem
    Public ReadOnly Property Groups As New List(Of RibbonGroup)
    Protected Overrides Function NewControl() As Control
        Return New TabPage()
    End Function
End Class

Public Class RibbonGroup
    Inherits RibbonItem
    Public ReadOnly Property Items As New List(Of RibbonItem)
    Protected Overrides Function NewControl() As Control
        Dim b As New GroupBox()
        AddHandler b.Layout, AddressOf Columns
        Return b
    End Function

    ' Lays the items out top-down in columns as high as the box, and fits the box's width to them.
    Private Shared Sub Columns(sender As Object, e As LayoutEventArgs)
        Dim b As Control = sender
        Dim x = 6, y = 18, w = 0
        For Each c As Control In b.Controls
            If y > 18 AndAlso y + c.Height > b.Height - 4 Then x += w + 6 : y = 18 : w = 0
            c.Location = New Point(x, y)
            y += c.Height + 2 : w = Math.Max(w, c.Width)
        Next
        If b.Width <> x + w + 6 Then b.Width = x + w + 6
    End Sub
End Class

Public Class RibbonApplicationMenu
    Inherits RibbonItem
    Public Property AllowImageScaling As Boolean
    Public Property DropDownWidth As Integer
    Public ReadOnly Property LeftPaneItems As New List(Of RibbonItem)
    Public ReadOnly Property BottomPaneItems As New List(Of RibbonItem)

    ' A menu strip with one drop-down entry (Text, e.g. "File").
    Friend Overrides Function Place() As Control
        Dim f As ToolStripMenuItem = MenuEntry()
        For Each it In LeftPaneItems : f.DropDownItems.Add(it.MenuEntry()) : Next
        If LeftPaneItems.Count > 0 AndAlso BottomPaneItems.Count > 0 Then f.DropDownItems.Add(New ToolStripSeparator())
        For Each it In BottomPaneItems : f.DropDownItems.Add(it.MenuEntry()) : Next
        Dim ms As New MenuStrip With {.Dock = DockStyle.None, .AutoSize = True}
        ms.Items.Add(f)
        Return ms
    End Function
End Class

Public Class RibbonQat
    Public Property Name As String
    Public Property MenuVisible As Boolean
    Public ReadOnly Property ItemLinks As New List(Of RibbonItem)
End Class

Public Class RibbonToolBar
    Public Property Name As String
    Public ReadOnly Property Items As New List(Of RibbonItem)
End Class

Public Class RibbonConfigToolBar : Inherits RibbonToolBar : End Class
Public Class RibbonTopToolBar : Inherits RibbonToolBar : End Class
Public Class RibbonBottomToolBar : Inherits RibbonToolBar : End Class

End Namespace
