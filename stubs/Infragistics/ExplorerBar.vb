' Stand-in for the Infragistics NetAdvantage explorer bar (Infragistics.Win.UltraWinExplorerBar):
' groups of clickable items shown as a header and a button for each item.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinExplorerBar
    Public Enum GroupStyle
        [Default]
        SmallImagesWithText
    End Enum
    Public Enum UltraExplorerBarStyle
        ExplorerBar
        Listbar
    End Enum
    Public Enum UltraExplorerBarViewStyle
        [Default]
        Office2000
        Office2007
    End Enum
    Public Enum UltraExplorerBarAction
        ToggleExpansionActiveGroupHeader
    End Enum

    Public Class AppearancesSmall
        Public Property Appearance As Appearance
    End Class

    Public Class ItemSettings
        Friend Owner As UltraExplorerBarItem
        Private m_enabled As DefaultableBoolean
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall
        Public Property Enabled() As DefaultableBoolean
            Get
                Return m_enabled
            End Get
            Set(ByVal value As DefaultableBoolean)
                m_enabled = value
                Owner.Button.Enabled = value <> DefaultableBoolean.False
            End Set
        End Property
    End Class

    Public Class GroupSettings
        Public Property Style As GroupStyle
    End Class

    Public Class UltraExplorerBarItem
        Friend ReadOnly Button As New Button
        Friend Group As UltraExplorerBarGroup
        Public ReadOnly Property Settings As New ItemSettings
        Public Property Key As String
        Public Property Active As Boolean
        Public Sub New()
            Settings.Owner = Me
            Button.FlatStyle = FlatStyle.Flat
            Button.TextAlign = ContentAlignment.MiddleLeft
            Button.Dock = DockStyle.Top
            Button.Height = 24
            AddHandler Button.Click, Sub(s, e) Group?.Bar?.ClickItem(Me)
        End Sub
        Public Property Text() As String
            Get
                Return Button.Text
            End Get
            Set(ByVal value As String)
                Button.Text = value
            End Set
        End Property
        Public Property Visible() As Boolean
            Get
                Return Button.Visible
            End Get
            Set(ByVal value As Boolean)
                Button.Visible = value
            End Set
        End Property
    End Class

    Public Class ItemsCollection
        Inherits ObjectModel.KeyedCollection(Of String, UltraExplorerBarItem)
        Friend Group As UltraExplorerBarGroup
        Protected Overrides Function GetKeyForItem(ByVal item As UltraExplorerBarItem) As String
            Return item.Key
        End Function
        Public Sub AddRange(ByVal items As UltraExplorerBarItem())
            For Each newItem In items
                newItem.Group = Group
                Add(newItem)
            Next
        End Sub
    End Class

    Public Class UltraExplorerBarGroup
        Friend ReadOnly Header As New Label
        Friend ReadOnly Panel As New Panel
        Friend Bar As UltraExplorerBar
        Private m_expanded As Boolean = True
        Private m_selected As Boolean
        Public ReadOnly Property Items As New ItemsCollection
        Public Property Key As String
        Public Sub New()
            Items.Group = Me
            AddHandler Header.Click, Sub(s, e)
                                         If Bar?.Style = UltraExplorerBarStyle.Listbar Then Selected = True Else Expanded = Not Expanded
                                     End Sub
            Header.Dock = DockStyle.Top
            Header.Font = New Font(Header.Font, FontStyle.Bold)
            Panel.Dock = DockStyle.Top
        End Sub
        Public Property Text() As String
            Get
                Return Header.Text
            End Get
            Set(ByVal value As String)
                Header.Text = value
            End Set
        End Property
        Public Property Expanded() As Boolean
            Get
                Return m_expanded
            End Get
            Set(ByVal value As Boolean)
                m_expanded = value
                Bar?.ShowItems()
            End Set
        End Property
        ''' <summary>The selected group is the active one; in a list bar only its items show.</summary>
        Public Property Selected() As Boolean
            Get
                Return m_selected
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Bar IsNot Nothing Then
                    For Each g In Bar.Groups
                        g.m_selected = False
                    Next
                End If
                m_selected = value
                Bar?.ShowItems()
            End Set
        End Property
    End Class

    Public Class GroupsCollection
        Inherits ObjectModel.KeyedCollection(Of String, UltraExplorerBarGroup)
        Friend Bar As UltraExplorerBar
        Protected Overrides Function GetKeyForItem(ByVal item As UltraExplorerBarGroup) As String
            Return If(item.Key, item.Text)
        End Function
        ''' <summary>
        ''' Only AddRange puts a group's header and buttons on the bar, and only the items the group
        ''' holds at that moment. A group added with Add, or items added to a group afterwards,
        ''' never appear, unlike Infragistics, where added groups and items show.
        ''' </summary>
        Public Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each g In groups
                Add(g)
                Bar.ShowGroup(g)
            Next
        End Sub
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As UltraExplorerBarItem
        Friend Sub New(ByVal item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Groups As New GroupsCollection
        Public ReadOnly Property GroupSettings As New GroupSettings
        ''' <summary>
        ''' AcceptsFocus, ImageSizeLarge, UseOsThemes and ViewStyle are stored but never read, so
        ''' they leave the look unchanged, unlike Infragistics, where they change the drawing; of
        ''' these bar settings only Style is used.
        ''' </summary>
        Public Property AcceptsFocus As DefaultableBoolean
        Public Property ImageSizeLarge As Size
        Public Property Style As UltraExplorerBarStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ViewStyle As UltraExplorerBarViewStyle
        Public Event ItemClick As EventHandler(Of ItemEventArgs)

        Public Sub New()
            Groups.Bar = Me
            AutoScroll = True
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub ShowGroup(ByVal g As UltraExplorerBarGroup)
            g.Bar = Me
            For i As Integer = g.Items.Count - 1 To 0 Step -1
                g.Panel.Controls.Add(g.Items(i).Button)
            Next
            ' Docked to the top in reverse order, so the first group stands first.
            Controls.Add(g.Panel)
            Controls.Add(g.Header)
            Controls.SetChildIndex(g.Header, 0)
            Controls.SetChildIndex(g.Panel, 0)
            g.Panel.Height = g.Items.Count * 24
            ShowItems()
        End Sub

        Friend Sub ShowItems()
            Dim active = If(Groups.FirstOrDefault(Function(g) g.Selected), Groups.FirstOrDefault())
            For Each g In Groups
                g.Panel.Visible = If(Style = UltraExplorerBarStyle.Listbar, g Is active, g.Expanded)
            Next
        End Sub

        Friend Sub ClickItem(ByVal item As UltraExplorerBarItem)
            If item.Settings.Enabled <> DefaultableBoolean.False Then RaiseEvent ItemClick(Me, New ItemEventArgs(item))
        End Sub

        ''' <summary>
        ''' The action argument is ignored: every selected group has its expansion toggled, whereas
        ''' Infragistics carries out the action it is given.
        ''' </summary>
        Public Sub PerformAction(ByVal action As UltraExplorerBarAction)
            For Each g In Groups
                If g.Selected Then g.Expanded = Not g.Expanded
            Next
        End Sub
    End Class
End Namespace
