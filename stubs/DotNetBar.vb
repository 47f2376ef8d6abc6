' Stand-in for DevComponents DotNetBar: the ribbon (RibbonControl, RibbonTabItem, RibbonPanel),
' ButtonX, ButtonItem, ItemContainer, Office2007StartButton, ExplorerBar and its groups, and the
' Office 2007 colour schemes. Plain WinForms controls written from NorsaTor's callers: a tab shows
' its panel, an item with sub-items opens them as a menu, and every item raises Click, also when a
' test calls PerformClick on a window that is not shown.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar.Rendering
    Public Enum eOffice2007ColorScheme
        Blue
        Silver
        Black
    End Enum
End Namespace

Namespace DevComponents.DotNetBar

    ''' <summary>The items of a bar or the sub-items of an item; tells its host when it changes.</summary>
    Public Class SubItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseItem)
        Private ReadOnly mOwner As Object
        Friend Event Changed As EventHandler

        Friend Sub New(ByVal owner As Object)
            mOwner = owner
        End Sub

        Public Sub AddRange(ByVal items As BaseItem())
            For Each it As BaseItem In items
                Add(it)
            Next
        End Sub

        ''' <summary>
        ''' Only inserts raise Changed, so removing, clearing or replacing items leaves a built
        ''' RibbonControl strip or ExplorerBar as it was until the next insert or rebuild, whereas a
        ''' DotNetBar bar updates itself when its items are removed.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            item.HostControl = TryCast(mOwner, Control)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    <ToolboxItem(False), DesignTimeVisible(False)> _
    Public Class BaseItem
        Inherits Component
        Private ReadOnly mSubItems As SubItemsCollection
        Public Property Name As String = ""
        ''' <summary>
        ''' Text, Tooltip, Image, Visible and Enabled are plain values in this stub: changing one
        ''' after a strip or bar is built leaves the shown button as it was until its host rebuilds,
        ''' and Tooltip appears only on menu entries, whereas DotNetBar items redraw on change and
        ''' show their tooltips.
        ''' </summary>
        Public Property Text As String = ""
        Public Property Tooltip As String = ""
        Public Property Image As Image
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Friend Property HostControl As Control
        Public Event Click As EventHandler

        Public Sub New()
            mSubItems = New SubItemsCollection(Me)
        End Sub

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return mSubItems
            End Get
        End Property

        ''' <summary>Raises Click (an item with sub-items also opens them as a menu).</summary>
        Public Overridable Sub PerformClick()
            RaiseClick()
        End Sub

        Friend Sub RaiseClick()
            If Enabled Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Overrides Sub PerformClick()
            RaiseClick()
            If SubItems.Count > 0 AndAlso Application.OpenForms.Count > 0 Then ItemMenu.Show(SubItems, Nothing, Cursor.Position)
        End Sub
    End Class

    ''' <summary>The application button left of the tabs; opens its ItemContainers' items.</summary>
    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

    ''' <summary>A group of items; in a menu its items follow a separator.</summary>
    Public Class ItemContainer
        Inherits BaseItem
    End Class

    Public Class RibbonTabItem
        Inherits BaseItem
        Private mChecked As Boolean
        Public Property Panel As RibbonPanel

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                Dim r As RibbonControl = TryCast(HostControl, RibbonControl)
                If value AndAlso r IsNot Nothing Then r.SelectTab(Me)
            End Set
        End Property

        Public Overrides Sub PerformClick()
            Checked = True
            RaiseClick()
        End Sub
    End Class

    Public Class RibbonPanel
        Inherits Panel
    End Class

    ''' <summary>Menus of items: an ItemContainer's items go in flat, a ButtonItem's sub-items drop down.</summary>
    Friend Module ItemMenu
        Private mLast As ContextMenuStrip

        Friend Sub Show(ByVal items As IEnumerable(Of BaseItem), ByVal owner As Control, ByVal where As Point)
            If mLast IsNot Nothing Then mLast.Dispose()
            mLast = New ContextMenuStrip
            Fill(mLast.Items, items)
            If owner Is Nothing Then mLast.Show(where) Else mLast.Show(owner, where)
        End Sub

        Private Sub Fill(ByVal target As ToolStripItemCollection, ByVal items As IEnumerable(Of BaseItem))
            For Each it As BaseItem In items
                If Not it.Visible Then Continue For
                If TypeOf it Is ItemContainer Then
                    If target.Count > 0 Then target.Add(New ToolStripSeparator)
                    Fill(target, it.SubItems)
                Else
                    Dim item As BaseItem = it
                    Dim mi As New ToolStripMenuItem(it.Text, it.Image)
                    mi.Name = it.Name
                    mi.Enabled = it.Enabled
                    mi.ToolTipText = it.Tooltip
                    Fill(mi.DropDownItems, it.SubItems)
                    AddHandler mi.Click, Sub() item.RaiseClick()
                    target.Add(mi)
                End If
            Next
        End Sub
    End Module

    ''' <summary>A button; with sub-items it opens them as a menu below itself after Click.</summary>
    Public Class ButtonX
        Inherits Button
        Private ReadOnly mSubItems As New SubItemsCollection(Nothing)

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return mSubItems
            End Get
        End Property

        ''' <summary>Clicks the button even when its window is not shown (Button's needs it selectable).</summary>
        Public Shadows Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If mSubItems.Count > 0 AndAlso Visible AndAlso IsHandleCreated Then ItemMenu.Show(mSubItems, Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>A strip with the start button and one header per tab over the selected tab's panel.</summary>
    Public Class RibbonControl
        Inherits Control
        Private Const StripHeight As Integer = 26
        Private ReadOnly mItems As SubItemsCollection
        Private ReadOnly mStrip As New FlowLayoutPanel
        Private mScheme As Rendering.eOffice2007ColorScheme = Rendering.eOffice2007ColorScheme.Blue

        Public Sub New()
            mItems = New SubItemsCollection(Me)
            AddHandler mItems.Changed, Sub() If IsHandleCreated Then BuildStrip()
            mStrip.WrapContents = False
            mStrip.Margin = Padding.Empty
            Controls.Add(mStrip)
            ApplyColors()
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme
            Get
                Return mScheme
            End Get
            Set(ByVal value As Rendering.eOffice2007ColorScheme)
                mScheme = value
                ApplyColors()
            End Set
        End Property

        Public Sub SelectFirstVisibleRibbonTab()
            For Each t As RibbonTabItem In mItems.OfType(Of RibbonTabItem)()
                If t.Visible Then
                    t.Checked = True
                    Exit Sub
                End If
            Next
        End Sub

        Public ReadOnly Property SelectedRibbonTabItem As RibbonTabItem
            Get
                Return mItems.OfType(Of RibbonTabItem)().FirstOrDefault(Function(t) t.Checked)
            End Get
        End Property

        Friend Sub SelectTab(ByVal tab As RibbonTabItem)
            For Each t As RibbonTabItem In mItems.OfType(Of RibbonTabItem)()
                If t IsNot tab Then t.Checked = False
                If t.Panel IsNot Nothing Then t.Panel.Visible = t Is tab
            Next
            ApplyColors()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            BuildStrip()
            Dim sel As RibbonTabItem = SelectedRibbonTabItem
            If sel IsNot Nothing Then SelectTab(sel) Else SelectFirstVisibleRibbonTab()
        End Sub

        Private Sub BuildStrip()
            mStrip.Controls.Clear()
            For Each it As BaseItem In mItems
                If Not it.Visible Then Continue For
                Dim item As BaseItem = it
                Dim b As New Button With {.Text = it.Text, .Image = it.Image, .Tag = it, .AutoSize = True, _
                    .FlatStyle = FlatStyle.Flat, .Height = StripHeight - 2, .Margin = New Padding(1, 1, 1, 0)}
                b.FlatAppearance.BorderSize = If(TypeOf it Is Office2007StartButton, 1, 0)
                If TypeOf it Is RibbonTabItem Then
                    AddHandler b.Click, Sub() item.PerformClick()
                Else
                    AddHandler b.Click, Sub()
                                            item.RaiseClick()
                                            If item.SubItems.Count > 0 Then ItemMenu.Show(item.SubItems, b, New Point(0, b.Height))
                                        End Sub
                End If
                mStrip.Controls.Add(b)
            Next
            ApplyColors()
        End Sub

        ''' <summary>
        ''' Each scheme here gives only flat fill colours for the strip, the tab headers and the
        ''' panels, whereas the DotNetBar ribbon paints its own Office 2007 gradients for each
        ''' colour table.
        ''' </summary>
        Private Sub ApplyColors()
            Dim back, panel, header As Color, fore As Color = Color.Black
            Select Case mScheme
                Case Rendering.eOffice2007ColorScheme.Black
                    back = Color.FromArgb(60, 60, 60) : panel = Color.FromArgb(200, 200, 200) : header = panel : fore = Color.White
                Case Rendering.eOffice2007ColorScheme.Silver
                    back = Color.FromArgb(208, 212, 221) : panel = Color.FromArgb(237, 239, 243) : header = panel
                Case Else
                    back = Color.FromArgb(191, 219, 255) : panel = Color.FromArgb(221, 235, 255) : header = panel
            End Select
            BackColor = back
            mStrip.BackColor = back
            For Each b As Control In mStrip.Controls
                Dim t As RibbonTabItem = TryCast(b.Tag, RibbonTabItem)
                Dim selected As Boolean = t IsNot Nothing AndAlso t.Checked
                b.BackColor = If(selected, header, back)
                b.ForeColor = If(selected, Color.Black, fore)
            Next
            For Each c As Control In Controls
                If c IsNot mStrip Then c.BackColor = panel
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot mStrip Then ApplyColors()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            mStrip.SetBounds(0, 0, Width, StripHeight)
            For Each c As Control In Controls
                If c IsNot mStrip Then c.SetBounds(0, StripHeight, Width, Math.Max(0, Height - StripHeight))
            Next
        End Sub
    End Class

    Public Class ExplorerBarGroupItem
        Inherits BaseItem
        Public Property Expanded As Boolean = True
    End Class

    ''' <summary>A side bar of groups, each a header over its clickable items; a header click folds it.</summary>
    Public Class ExplorerBar
        Inherits Panel
        Private ReadOnly mGroups As SubItemsCollection

        Public Sub New()
            mGroups = New SubItemsCollection(Me)
            AddHandler mGroups.Changed, Sub() If IsHandleCreated Then BuildGroups()
            AutoScroll = True
            BackColor = Color.FromArgb(214, 223, 247)
        End Sub

        Public ReadOnly Property Groups As SubItemsCollection
            Get
                Return mGroups
            End Get
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            BuildGroups()
        End Sub

        Private Sub BuildGroups()
            SuspendLayout()
            Controls.Clear()
            Dim y As Integer = 6
            Dim w As Integer = ClientSize.Width - 12
            For Each g As BaseItem In mGroups
                If Not g.Visible Then Continue For
                Dim grp As ExplorerBarGroupItem = TryCast(g, ExplorerBarGroupItem)
                Dim head As New Label With {.Text = g.Text, .Font = New Font(Font, FontStyle.Bold), .ForeColor = Color.White, _
                    .BackColor = Color.FromArgb(49, 106, 197), .TextAlign = ContentAlignment.MiddleLeft, _
                    .Location = New Point(6, y), .Size = New Size(w, 24), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
                AddHandler head.Click, Sub()
                                           If grp IsNot Nothing Then grp.Expanded = Not grp.Expanded
                                           BuildGroups()
                                       End Sub
                Controls.Add(head)
                y += 26
                If grp Is Nothing OrElse grp.Expanded Then
                    For Each it As BaseItem In g.SubItems
                        If Not it.Visible Then Continue For
                        Dim item As BaseItem = it
                        Dim b As New Button With {.Text = it.Text, .Image = it.Image, .Name = it.Name, .FlatStyle = FlatStyle.Flat, _
                            .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft, _
                            .TextImageRelation = TextImageRelation.ImageBeforeText, .BackColor = Color.White, .Enabled = it.Enabled, _
                            .Location = New Point(6, y), .Size = New Size(w, 26), .Anchor = head.Anchor}
                        b.FlatAppearance.BorderSize = 0
                        AddHandler b.Click, Sub() item.PerformClick()
                        Controls.Add(b)
                        y += 27
                    Next
                End If
                y += 8
            Next
            ResumeLayout()
        End Sub
    End Class

End Namespace
