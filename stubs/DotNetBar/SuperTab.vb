' Stand-in for the DevComponents DotNetBar SuperTabControl: a tool strip on the left with one
' entry per visible tab item, each showing its item's AttachedControl when chosen.
Imports System.ComponentModel

''' <summary>
''' Tab items listed in Tabs become checkable buttons on a left-docked tool strip, rebuilt by
''' EndInit and whenever an owned item's Visible changes. Clicking a button sets SelectedTab, which
''' records the item's index, marks it selected, shows only its AttachedControl and checks its
''' button, then raises SelectedTabChanged. An index set before any tab is added is only stored
''' until EndInit shows it.
''' </summary>
Public Enum eTabStripAlignment
    Left
End Enum

Public Enum eSuperTabLayoutType
    SingleLineFit
End Enum

Public Enum eSuperTabStyle
    Office2010BackstageBlue
End Enum

Public Class BaseItem
    Public Property Name As String
    Public ReadOnly Property SubItems As New List(Of BaseItem)
End Class

Public Class SuperTabControlBox
    Inherits BaseItem

    Public ReadOnly Property CloseBox As New BaseItem
    Public ReadOnly Property MenuBox As New BaseItem
End Class

Public Class SuperTabItem
    Inherits BaseItem

    Private tabVisible As Boolean = True
    Friend Owner As SuperTabControl

    Public Property AttachedControl As Control
    Public Property GlobalItem As Boolean
    Public Property Image As Image
    Public Property Text As String
    Public Property TabFont As Font
    Public Property SelectedTabFont As Font
    Public Property IsSelected As Boolean

    Public Property Visible As Boolean
        Get
            Return tabVisible
        End Get
        Set(ByVal value As Boolean)
            tabVisible = value
            If Owner IsNot Nothing Then Owner.BuildStrip()
        End Set
    End Property
End Class

Public Class SuperTabControlPanel
    Inherits Panel

    Public Property TabItem As SuperTabItem
End Class

Public Class SuperTabStripSelectedTabChangedEventArgs
    Inherits EventArgs
End Class

Public Class SuperTabControl
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly strip As New ToolStrip With {.Dock = DockStyle.Left, .LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow, .GripStyle = ToolStripGripStyle.Hidden}
    Private tabIndexSelected As Integer

    Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

    Public ReadOnly Property ControlBox As New SuperTabControlBox
    Public ReadOnly Property Tabs As New List(Of BaseItem)
    Public Property ReorderTabsEnabled As Boolean
    Public Property TabFont As Font
    Public Property SelectedTabFont As Font
    Public Property TabAlignment As eTabStripAlignment
    Public Property TabLayoutType As eSuperTabLayoutType
    Public Property TabStyle As eSuperTabStyle

    Public Sub New()
        Controls.Add(strip)
    End Sub

    Public Property SelectedTabIndex As Integer
        Get
            Return tabIndexSelected
        End Get
        Set(ByVal value As Integer)
            If Tabs.Count = 0 Then
                tabIndexSelected = value
            Else
                SelectedTab = CType(Tabs(value), SuperTabItem)
            End If
        End Set
    End Property

    Public Property SelectedTab As SuperTabItem
        Get
            Return CType(Tabs(tabIndexSelected), SuperTabItem)
        End Get
        Set(ByVal value As SuperTabItem)
            ShowTab(value)
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs)
        End Set
    End Property

    Private Sub ShowTab(ByVal item As SuperTabItem)
        tabIndexSelected = Tabs.IndexOf(item)
        For Each tab As SuperTabItem In Tabs
            tab.IsSelected = tab Is item
            tab.AttachedControl.Visible = tab.IsSelected
        Next
        For Each entry As ToolStripButton In strip.Items
            entry.Checked = entry.Tag Is item
        Next
    End Sub

    Friend Sub BuildStrip()
        strip.Items.Clear()
        For Each tab As SuperTabItem In Tabs
            tab.Owner = Me
            If tab.Visible Then
                Dim entry As New ToolStripButton(tab.Text, tab.Image) With {.TextImageRelation = TextImageRelation.ImageBeforeText, .ImageAlign = ContentAlignment.MiddleLeft, .TextAlign = ContentAlignment.MiddleLeft, .Tag = tab, .Checked = tab.IsSelected}
                Dim item As SuperTabItem = tab
                AddHandler entry.Click, Sub() SelectedTab = item
                strip.Items.Add(entry)
            End If
        Next
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        BuildStrip()
        strip.SendToBack()
        ShowTab(CType(Tabs(tabIndexSelected), SuperTabItem))
    End Sub
End Class
