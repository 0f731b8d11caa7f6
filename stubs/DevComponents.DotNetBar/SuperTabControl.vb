' Stand-in for DotNetBar's SuperTabControl, which no registry here serves. It holds only the types
' and members that the System Analysis form uses, and does the work of a tab control: a strip of
' tab buttons on the left, one for each visible SuperTabItem in Tabs order, and the panel of the
' chosen tab in the rest of the control. Properties that only style the real control are plain
' properties here.

Public Enum eTabStripAlignment
    Left
End Enum

Public Enum eSuperTabLayoutType
    SingleLineFit
End Enum

Public Enum eSuperTabStyle
    Office2010BackstageBlue
End Enum

Public Class SuperTabStripSelectedTabChangedEventArgs
    Inherits EventArgs
End Class

Public Class BaseItem
    Public Property Name As String
End Class

''' <summary>
''' The close and menu boxes of the tab strip.
''' </summary>
Public Class SuperTabControlBox
    Inherits BaseItem

    Public ReadOnly Property CloseBox As New BaseItem
    Public ReadOnly Property MenuBox As New BaseItem
    Public ReadOnly Property SubItems As New List(Of BaseItem)
End Class

''' <summary>
''' A tab: its button in the strip, and the panel that it shows.
''' </summary>
Public Class SuperTabItem
    Inherits BaseItem

    Friend ReadOnly tab_button As New Button With {.Width = 124, .Height = 28, .ImageAlign = ContentAlignment.MiddleLeft, .TextAlign = ContentAlignment.MiddleRight}
    Friend selected As Boolean
    Private shown As Boolean = True

    Public Property AttachedControl As Control
    Public Property GlobalItem As Boolean
    Public Property TabFont As Font
    Public Property SelectedTabFont As Font

    Public Property Text As String
        Get
            Return tab_button.Text
        End Get
        Set(ByVal value As String)
            tab_button.Text = value
        End Set
    End Property

    Public Property Image As Image
        Get
            Return tab_button.Image
        End Get
        Set(ByVal value As Image)
            tab_button.Image = value
        End Set
    End Property

    ''' <summary>
    ''' Whether the tab has a button in the strip.
    ''' </summary>
    Public Property Visible As Boolean
        Get
            Return shown
        End Get
        Set(ByVal value As Boolean)
            shown = value
            tab_button.Visible = value
        End Set
    End Property

    Public ReadOnly Property IsSelected As Boolean
        Get
            Return selected
        End Get
    End Property
End Class

Public Class SuperTabControlPanel
    Inherits Panel

    Public Property TabItem As SuperTabItem
End Class

Public Class SuperTabControl
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly strip As New FlowLayoutPanel With {.Dock = DockStyle.Left, .Width = 130, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
    Private selected_tab As SuperTabItem
    Private initializing As Boolean
    Private initial_index As Integer

    Public ReadOnly Property Tabs As New List(Of BaseItem)
    Public ReadOnly Property ControlBox As New SuperTabControlBox
    Public Property ReorderTabsEnabled As Boolean
    Public Property TabFont As Font
    Public Property SelectedTabFont As Font
    Public Property TabAlignment As eTabStripAlignment
    Public Property TabLayoutType As eSuperTabLayoutType
    Public Property TabStyle As eSuperTabStyle

    Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

    Public Sub New()
        Controls.Add(strip)
    End Sub

    ''' <summary>
    ''' The chosen tab. Choosing one shows its panel, hides the others and raises SelectedTabChanged
    ''' when the choice changes.
    ''' </summary>
    Public Property SelectedTab As SuperTabItem
        Get
            Return selected_tab
        End Get
        Set(ByVal value As SuperTabItem)
            For Each item As SuperTabItem In Tabs
                item.selected = item Is value
                item.AttachedControl.Visible = item.selected
                item.tab_button.BackColor = If(item.selected, Color.White, SystemColors.Control)
            Next

            If value IsNot selected_tab Then
                selected_tab = value
                RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The index in Tabs of the chosen tab. One set while the designer initializes the control is
    ''' applied once the tabs are there.
    ''' </summary>
    Public Property SelectedTabIndex As Integer
        Get
            Return Tabs.IndexOf(selected_tab)
        End Get
        Set(ByVal value As Integer)
            If initializing Then
                initial_index = value
            Else
                SelectedTab = Tabs(value)
            End If
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        initializing = True
    End Sub

    ''' <summary>
    ''' Puts a button for each tab in the strip, docks the strip before the panels so that they
    ''' fill the rest, and chooses the tab that the designer set.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
        initializing = False

        For Each item As SuperTabItem In Tabs
            AddHandler item.tab_button.Click, Sub() SelectedTab = item
            strip.Controls.Add(item.tab_button)
        Next

        strip.SendToBack()
        SelectedTabIndex = initial_index
    End Sub

    ''' <summary>
    ''' Docks the strip and the panels once the control is shown, as the designer resumes the
    ''' control's layout without performing it.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        PerformLayout()
    End Sub
End Class
