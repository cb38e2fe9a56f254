' Stands in for Lassalle.Flow.AddFlow (Lassalle AddFlow diagram control): a plain control that
' holds the node and caption models the designer sets; it draws no diagram.
Namespace Lassalle.Flow

    ''' <summary>The settings a new node starts with.</summary>
    Public Class Node
        Public Property Font As Font
        Public Property GradientColor As Color
        Public Property Location As PointF
        Public Property ShadowSize As Size
        Public Property Size As SizeF
        Public Property Tag As Object
        Public Property Thickness As Single
        Public Property ZOrder As Integer
    End Class

    ''' <summary>The settings a new caption starts with.</summary>
    Public Class Caption
        Inherits Node

        Public Property Dock As DockStyle
        Public Property FillColor As Color
    End Class

    Public Class AddFlow
        Inherits Control

        Public ReadOnly Property CaptionModel As New Caption
        Public ReadOnly Property NodeModel As New Node
        Public Property LinkSelectionAreaWidth As Single
        Public Property RemovePointDistance As Single
    End Class

End Namespace
