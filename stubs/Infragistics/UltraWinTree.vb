' Stands in for Infragistics.Win.UltraWinTree (Infragistics): the tree control and its Override
' settings. A plain control that holds what the designer sets.
Namespace Infragistics.Win.UltraWinTree

    Public Enum Scrollbar
        [Default] = 0
    End Enum

    Public Class Override
        Public Property HotTracking As DefaultableBoolean
    End Class

    Public Class UltraTree
        Inherits Control
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ImageTransparentColor As Color
        Public Property NodeConnectorColor As Color
        Public Property Override As Override
        Public Property SaveSettingsFormat As SaveSettingsFormat
        Public Property Scrollable As Scrollbar

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
