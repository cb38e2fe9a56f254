' Stands in for Infragistics.Win.UltraWinTabbedMdi and Infragistics.Win.UltraWinTabs
' (Infragistics): the manager that shows MDI children as tabs. Only held; the MDI children stay
' plain windows.
Namespace Infragistics.Win.UltraWinTabs

    ''' <summary>
    ''' Each enum has only Default, unlike Infragistics, so designer code setting any other value
    ''' will not compile.
    ''' </summary>
    Public Enum TabCloseButtonLocation
        [Default] = 0
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabbedMdi

    Public Enum MdiClientBorderStyle
        [Default] = 0
    End Enum

    Public Enum ViewStyle
        [Default] = 0
    End Enum

    Public Class TabGroupSettings
        Public Property CloseButtonLocation As UltraWinTabs.TabCloseButtonLocation
    End Class

    Public Class MdiTabSettings
        Public Property TabWidth As Integer
    End Class

    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property BorderStyle As MdiClientBorderStyle
        Public Property MdiParent As Form
        Public Property StyleSetName As String
        Public ReadOnly Property TabGroupSettings As New TabGroupSettings
        Public ReadOnly Property TabSettings As New MdiTabSettings
        Public Property ViewStyle As ViewStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
