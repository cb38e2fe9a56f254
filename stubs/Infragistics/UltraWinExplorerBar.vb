' Stands in for Infragistics.Win.UltraWinExplorerBar (Infragistics): the explorer bar with its
' groups, items and settings. A plain control that holds what the designer sets.
Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum UltraExplorerBarStyle
        [Default] = 0
    End Enum

    Public Enum GroupStyle
        [Default] = 0
    End Enum

    Public Enum ItemDragStyle
        [Default] = 0
    End Enum

    Public Enum ItemHotTrackStyle
        [Default] = 0
    End Enum

    Public Enum ScrollbarStyle
        [Default] = 0
    End Enum

    Public Class GroupAppearancesHolder
        Public Property Appearance As Appearance
        Public Property ActiveHeaderAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderHotTrackAppearance As Appearance
        Public Property NavigationPaneHeaderAppearance As Appearance
        Public Property SelectedAppearance As Appearance
        Public Property SelectedHeaderAppearance As Appearance
    End Class

    Public Class ItemAppearancesHolder
        Public Property Appearance As Appearance
        Public Property ActiveAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
    End Class

    Public Class GroupSettings
        Public Property AllowDrag As DefaultableBoolean
        Public Property AllowEdit As DefaultableBoolean
        Public Property AllowItemDrop As DefaultableBoolean
        Public Property AllowItemUncheck As DefaultableBoolean
        Public ReadOnly Property AppearancesLarge As New GroupAppearancesHolder
        Public ReadOnly Property AppearancesSmall As New GroupAppearancesHolder
        Public Property BorderStyleItemArea As UIElementBorderStyle
        Public Property HeaderButtonStyle As UIElementButtonStyle
        Public Property HeaderVisible As DefaultableBoolean
        Public Property HotTracking As DefaultableBoolean
        Public Property Style As GroupStyle
    End Class

    Public Class ItemSettings
        Public Property AllowDragCopy As ItemDragStyle
        Public Property AllowDragMove As ItemDragStyle
        Public Property AllowEdit As DefaultableBoolean
        Public ReadOnly Property AppearancesLarge As New ItemAppearancesHolder
        Public ReadOnly Property AppearancesSmall As New ItemAppearancesHolder
        Public Property Height As Integer
        Public Property HotTrackBorderStyle As UIElementBorderStyle
        Public Property HotTracking As DefaultableBoolean
        Public Property HotTrackStyle As ItemHotTrackStyle
        Public Property Indent As Integer
        Public Property ReserveImageSpace As DefaultableBoolean
        Public Property UseDefaultImage As DefaultableBoolean
    End Class

    Public Class UltraExplorerBarItem
        Public Property Checked As Boolean
        Public Property Text As String
    End Class

    Public Class UltraExplorerBarGroup
        Public Property Expanded As Boolean = True
        Public ReadOnly Property Items As New List(Of UltraExplorerBarItem)
        Public ReadOnly Property ItemSettings As New ItemSettings
        Public Property Text As String
        Public Property Visible As Boolean = True
    End Class

    Public Class Margins
        Public Property Right As Integer
    End Class

    ''' <summary>
    ''' In this stub the bar paints nothing and raises no item events, whereas the Infragistics
    ''' explorer bar draws its groups with their items and reports item clicks.
    ''' </summary>
    Public Class UltraExplorerBar
        Inherits Control
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ColumnSpacing As Integer
        ''' <summary>
        ''' This is a plain list in this stub, so adding a group only stores it, whereas
        ''' Infragistics uses a groups collection that also allows access by key.
        ''' </summary>
        Public ReadOnly Property Groups As New List(Of UltraExplorerBarGroup)
        Public ReadOnly Property GroupSettings As New GroupSettings
        Public Property ImageSizeLarge As Size
        Public ReadOnly Property ItemSettings As New ItemSettings
        Public ReadOnly Property Margins As New Margins
        Public Property NavigationMaxGroupHeaders As Integer
        Public Property NavigationOverflowButtonAreaVisible As Boolean
        Public Property NavigationPaneFlyoutSize As Size
        Public Property SaveSettingsFormat As SaveSettingsFormat
        Public Property Scrollbars As ScrollbarStyle
        Public Property ShowDefaultContextMenu As Boolean
        Public Property Style As UltraExplorerBarStyle
        Public Property StyleSetName As String
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseLargeGroupHeaderImages As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
