' Stands in for Infragistics.Win.Misc (Infragistics): button, label, panel with a client area,
' splitter and flow layout manager, on the WinForms controls they resemble.
Namespace Infragistics.Win.Misc

    Public Enum CollapseUIType
        None = 0
    End Enum

    Public Class UltraButton
        Inherits Button

        ''' <summary>
        ''' Appearance, HotTrackAppearance and the other style settings are only stored in this stub
        ''' and change nothing on screen, whereas Infragistics draws the button with them.
        ''' </summary>
        Public Property Appearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property ImageSize As Size
        Public Property ShowFocusRect As Boolean
        Public Property ShowOutline As Boolean
        Public Property StyleSetName As String
        Public Property UseAppStyling As Boolean = True
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Shadows Property Padding As Size
    End Class

    Public Class UltraLabel
        Inherits Label

        Public Property Appearance As Appearance
        Public Property StyleSetName As String
        Public Shadows Property Padding As Size
    End Class

    ''' <summary>A panel whose children go into ClientArea, a panel that fills it.</summary>
    Public Class UltraPanel
        Inherits Panel

        Public Sub New()
            ClientArea = New Panel With {.Dock = DockStyle.Fill}
            Controls.Add(ClientArea)
        End Sub

        Public ReadOnly Property ClientArea As Panel
        Public Property Appearance As Appearance
        Public Property StyleSetName As String
        Public Property StyleLibraryName As String
        Public Property UseAppStyling As Boolean = True
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
    End Class

    Public Class UltraSplitter
        Inherits Splitter

        ''' <summary>
        ''' This setting is only stored here, and the splitter draws no collapse button, unlike the
        ''' Infragistics one.
        ''' </summary>
        Public Property CollapseUIType As CollapseUIType
        Public Property RestoreExtent As Integer
        Public Property StyleSetName As String
    End Class

    ''' <summary>Holds the flow layout settings of a container; the designer's positions stay.</summary>
    Public Class UltraFlowLayoutManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ContainerControl As Control
        Public Property HorizontalAlignment As Layout.DefaultableFlowLayoutAlignment
        Public Property HorizontalGap As Integer
        Public Property VerticalGap As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
