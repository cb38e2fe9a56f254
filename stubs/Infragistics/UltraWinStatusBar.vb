' Stands in for Infragistics.Win.UltraWinStatusBar (Infragistics): a status bar docked at the
' bottom of its form that shows the text of each of its panels.
Namespace Infragistics.Win.UltraWinStatusBar

    Public Enum PanelSizingMode
        [Default] = 0
        Automatic = 2
        Spring = 3
    End Enum

    ''' <summary>A panel of the bar; its Text shows on the bar at once.</summary>
    Public Class UltraStatusPanel
        Friend ReadOnly Label As New ToolStripStatusLabel

        Public Property Tag As Object

        Public Property Text As String
            Get
                Return Label.Text
            End Get
            Set(value As String)
                Label.Text = value
            End Set
        End Property

        ''' <summary>Spring takes the room the other panels leave.</summary>
        Public Property SizingMode As PanelSizingMode
            Get
                Return If(Label.Spring, PanelSizingMode.Spring, PanelSizingMode.Automatic)
            End Get
            Set(value As PanelSizingMode)
                Label.Spring = (value = PanelSizingMode.Spring)
            End Set
        End Property
    End Class

    Public Class UltraStatusPanelsCollection
        Private ReadOnly bar As UltraStatusBar
        Private ReadOnly list As New List(Of UltraStatusPanel)

        Friend Sub New(bar As UltraStatusBar)
            Me.bar = bar
        End Sub

        Public Sub AddRange(panels As UltraStatusPanel())
            For Each panel As UltraStatusPanel In panels
                list.Add(panel)
                bar.Items.Add(panel.Label)
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraStatusPanel
            Get
                Return list(index)
            End Get
        End Property
    End Class

    Public Class UltraStatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Public Sub New()
            Panels = New UltraStatusPanelsCollection(Me)
            Dock = DockStyle.Bottom
        End Sub

        Public ReadOnly Property Panels As UltraStatusPanelsCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
