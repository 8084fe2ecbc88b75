' Stands in for the ComponentOne ribbon (C1.Win.Ribbon / C1.Framework): ribbon items.
Namespace C1.Win.Ribbon

Public Class RibbonItem
    Private Shared ReadOnly Tips As New System.Windows.Forms.ToolTip()
    Friend ReadOnly Shown As New List(Of Object)
    Private ReadOnly outer As New List(Of Object)
    Private _text As String = "", _tip As String, _enabled As Boolean = True, _visible As Boolean = True
    Public Property Name As String
    ''' <summary>
    ''' Icons are only stored here: no control built here draws them, unlike the ComponentOne
    ''' ribbon, which shows an item's icons.
    ''' </summary>
    Public ReadOnly Property IconSet As New List(Of C1.Framework.C1Icon)

    Public Property Text As String
        Get
            Return _text
        End Get
        Set(value As String)
            If value = _text Then Return
            _text = value
            For Each c In Shown : c.Text = value : Next
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return _enabled
        End Get
        Set(value As Boolean)
            _enabled = value
            For Each c In outer : c.Enabled = value : Next
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            _visible = value
            For Each c In outer : c.Visible = value : Next
        End Set
    End Property

    Public Property ToolTip As String
        Get
            Return _tip
        End Get
        Set(value As String)
            _tip = value
            For Each c In Shown : ShowTip(c) : Next
        End Set
    End Property

    Private Sub ShowTip(c As Object)
        If TypeOf c Is Control Then Tips.SetToolTip(c, _tip) Else c.ToolTipText = _tip
    End Sub

    ' Joins a control (or menu entry) to this item; outer is what shows or hides it.
    Friend Sub Join(c As Object, Optional box As Object = Nothing)
        If box Is Nothing Then box = c
        Shown.Add(c) : outer.Add(box)
        If Name <> "" Then c.Name = Name
        If _text <> "" Then c.Text = _text
        If _tip <> "" Then ShowTip(c)
        box.Enabled = _enabled : box.Visible = _visible
    End Sub

    Protected Overridable Function NewControl() As Control
        Return New System.Windows.Forms.Label With {.AutoSize = True, .Margin = New Padding(3, 5, 3, 0)}
    End Function

    Friend Overridable Function Place() As Control
        Dim c = NewControl()
        Join(c)
        Return c
    End Function

    Friend Overridable Function MenuEntry() As ToolStripItem
        Dim m As New ToolStripMenuItem()
        AddHandler m.Click, Sub() Pick()
        Join(m)
        Return m
    End Function

    Protected Overridable Sub Pick()
    End Sub
End Class

Public Class RibbonLabel : Inherits RibbonItem : End Class

Public Class RibbonSeparator
    Inherits RibbonItem
    Protected Overrides Function NewControl() As Control
        Return New System.Windows.Forms.Label With {.BorderStyle = BorderStyle.Fixed3D, .Size = New Size(2, 18)}
    End Function
    Friend Overrides Function MenuEntry() As ToolStripItem
        ' The separator's menu entry is never joined to the item, so Visible and Enabled set later
        ' do not reach it, unlike a ComponentOne separator.
        Return New ToolStripSeparator()
    End Function
End Class

Public Class RibbonButton
    Inherits RibbonItem
    Public Event Click As EventHandler
    ''' <summary>
    ''' Description, CanBeAddedToQat and TextImageRelation are only stored: nothing here reads them,
    ''' so the button's layout and Qat use stay the same, unlike the ComponentOne ribbon.
    ''' </summary>
    Public Property Description As String
    Public Property CanBeAddedToQat As Boolean = True
    Public Property TextImageRelation As TextImageRelation

    Protected Overrides Function NewControl() As Control
        Dim b As New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        AddHandler b.Click, Sub() Pick()
        Return b
    End Function

    Protected Overrides Sub Pick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub
End Class

Public Class RibbonToggleButton
    Inherits RibbonButton
    Private _pressed As Boolean
    Friend Owner As RibbonBar
    Public Property ToggleGroupName As String
    Public Property CanDepress As Boolean = True
    ''' <summary>
    ''' Pressed icons are only stored here; a pressed button shows a flat, light steel blue look
    ''' instead.
    ''' </summary>
    Public ReadOnly Property PressedIconSet As New List(Of C1.Framework.C1Icon)

    Public Property Pressed As Boolean
        Get
            Return _pressed
        End Get
        Set(value As Boolean)
            _pressed = value
            If value AndAlso Owner IsNot Nothing AndAlso ToggleGroupName <> "" Then
                For Each t In Owner.Toggles
                    If t IsNot Me AndAlso t.ToggleGroupName = ToggleGroupName Then t.Pressed = False
                Next
            End If
            For Each c In Shown
                If TypeOf c Is Button Then Look(c)
            Next
        End Set
    End Property

    Private Sub Look(b As Button)
        b.FlatStyle = If(_pressed, FlatStyle.Flat, FlatStyle.Standard)
        b.BackColor = If(_pressed, Color.LightSteelBlue, SystemColors.Control)
    End Sub

    Protected Overrides Function NewControl() As Control
        Dim b = MyBase.NewControl()
        Look(b)
        Return b
    End Function

    Protected Overrides Sub Pick()
        If Not (_pressed AndAlso Not CanDepress) Then Pressed = Not _pressed
        MyBase.Pick()
    End Sub
End Class

' An item shown as one control (Main) with its Label beside it.
Public MustInherit Class RibbonLabeledItem(Of T As {Control, New})
    Inherits RibbonItem
    Protected ReadOnly Main As New T()
    Public Property Label As String
    Public Property LabelWidth As Integer
    Public Property TextAreaWidth As Integer

    Friend Overrides Function Place() As Control
        Dim box As New Panel(), lbl As New System.Windows.Forms.Label With {.AutoSize = True, .Location = New Point(0, 4), .Text = Label}
        If LabelWidth > 0 Then lbl.AutoSize = False : lbl.Width = LabelWidth
        If TextAreaWidth > 0 Then Main.Width = TextAreaWidth + If(TypeOf Main Is TextBox, 0, 20) ' + buttons
        box.Controls.Add(lbl) : box.Controls.Add(Main)
        AddHandler box.Layout, Sub()
                                   Main.Location = New Point(lbl.Right + 3, 0)
                                   box.Size = New Size(Main.Right + 2, Math.Max(Main.Height, lbl.Bottom) + 3)
                               End Sub
        Join(Main, box)
        Return box
    End Function
End Class

Public Class RibbonComboBox
    Inherits RibbonLabeledItem(Of ComboBox)
    Public Event SelectedIndexChanged As EventHandler
    ''' <summary>
    ''' MaxLength is only stored in this stub and limits no text, unlike the ComponentOne combo box.
    ''' </summary>
    Public Property MaxLength As Integer

    Public Sub New()
        Main.DropDownStyle = ComboBoxStyle.DropDownList
        AddHandler Main.SelectedIndexChanged, Sub() RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub

    Public ReadOnly Property Items As ComboBox.ObjectCollection
        Get
            Return Main.Items
        End Get
    End Property

    ' An index out of range selects nothing.
    Public Property SelectedIndex As Integer
        Get
            Return Main.SelectedIndex
        End Get
        Set(value As Integer)
            Main.SelectedIndex = If(value >= 0 AndAlso value < Main.Items.Count, value, -1)
        End Set
    End Property
End Class

Public Class RibbonTextBox
    Inherits RibbonLabeledItem(Of TextBox)

    Public Sub New()
        AddHandler Main.TextChanged, Sub() Text = Main.Text
    End Sub

    Public Property [ReadOnly] As Boolean
        Get
            Return Main.ReadOnly
        End Get
        Set(value As Boolean)
            Main.ReadOnly = value
        End Set
    End Property
End Class

Public Class RibbonNumericBox
    Inherits RibbonLabeledItem(Of NumericUpDown)
    Public Event ValueChanged As EventHandler

    Public Sub New()
        AddHandler Main.ValueChanged, Sub() RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    ' A value outside Minimum..Maximum is clamped.
    Public Property Value As Decimal
        Get
            Return Main.Value
        End Get
        Set(value As Decimal)
            Main.Value = Math.Max(Main.Minimum, Math.Min(Main.Maximum, value))
        End Set
    End Property

    Public Property Minimum As Decimal
        Get
            Return Main.Minimum
        End Get
        Set(value As Decimal)
            Main.Minimum = value
        End Set
    End Property

    Public Property Maximum As Decimal
        Get
            Return Main.Maximum
        End Get
        Set(value As Decimal)
            Main.Maximum = value
        End Set
    End Property
End Class

Public Class RibbonTrackBar
    Inherits RibbonItem
    Private ReadOnly bar As New TrackBar With {.Maximum = 100, .TickFrequency = 10}
    Private quiet As Boolean
    Public Event Scroll As EventHandler

    Public Sub New()
        AddHandler bar.ValueChanged, Sub() If Not quiet Then RaiseEvent Scroll(Me, EventArgs.Empty)
    End Sub

    ' Set from code: clamped to Minimum..Maximum, raises no Scroll.
    Public Property Value As Integer
        Get
            Return bar.Value
        End Get
        Set(value As Integer)
            quiet = True
            bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, value))
            quiet = False
        End Set
    End Property

    Public Property Minimum As Integer
        Get
            Return bar.Minimum
        End Get
        Set(value As Integer)
            quiet = True : bar.Minimum = value : quiet = False
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return bar.Maximum
        End Get
        Set(value As Integer)
            quiet = True : bar.Maximum = value : quiet = False
        End Set
    End Property

    ''' <summary>
    ''' Width is read once, when the control is built, so a later change does not resize the bar,
    ''' unlike the ComponentOne track bar.
    ''' </summary>
    Public Property Width As Integer = 150

    Protected Overrides Function NewControl() As Control
        bar.Width = Width
        Return bar
    End Function
End Class

End Namespace
