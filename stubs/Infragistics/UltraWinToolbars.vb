' Stands in for Infragistics.Win.UltraWinToolbars (Infragistics): the toolbars manager, its
' toolbars and tools, and its dock areas. Only held; no toolbar is drawn.
Namespace Infragistics.Win.UltraWinToolbars

    ''' <summary>
    ''' Managers, toolbars and tools only store what is set, and each enum but DockedPosition has
    ''' just its Default or None member, unlike Infragistics.
    ''' </summary>
    Public Enum DockedPosition
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
    End Enum

    Public Enum ToolbarStyle
        [Default] = 0
    End Enum

    Public Enum ToolDisplayStyle
        [Default] = 0
    End Enum

    Public Enum DropDownArrowStyle
        [Default] = 0
    End Enum

    Public Enum GrabHandleStyle
        [Default] = 0
    End Enum

    <Flags>
    Public Enum RuntimeCustomizationOptions
        None = 0
    End Enum

    Public Class AppearancesHolder
        Public Property Appearance As Appearance
    End Class

    Public Class SharedProps
        Public Property Caption As String
        Public Property DisplayStyle As ToolDisplayStyle
        Public ReadOnly Property AppearancesLarge As New AppearancesHolder
        Public ReadOnly Property AppearancesSmall As New AppearancesHolder
    End Class

    Public MustInherit Class ToolBase
        Protected Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property SharedPropsInternal As New SharedProps
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase

        Public Sub New(key As String)
            MyBase.New(key)
        End Sub

        Public Property DropDownArrowStyle As DropDownArrowStyle
        Public ReadOnly Property Tools As New List(Of ToolBase)
    End Class

    Public Class ToolbarSettings
        Public Property AllowCustomize As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowHiding As DefaultableBoolean
        Public Property BorderStyleDocked As UIElementBorderStyle
        Public Property FillEntireRow As DefaultableBoolean
        Public Property GrabHandleStyle As GrabHandleStyle
        Public Property ToolSpacing As Integer
        Public Property UseLargeImages As DefaultableBoolean
    End Class

    Public Class UltraToolbar
        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public ReadOnly Property NonInheritedTools As New List(Of ToolBase)
        Public ReadOnly Property Settings As New ToolbarSettings
        Public Property Text As String
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        Public Property ImageSizeSmall As Size
        Public Property ImageSizeTouchSmall As Size
        Public Property RuntimeCustomizationOptions As RuntimeCustomizationOptions
        Public Property ShowFullMenusDelay As Integer
        Public Property Style As ToolbarStyle
        Public Property StyleSetName As String
        Public ReadOnly Property Toolbars As New List(Of UltraToolbar)
        ''' <summary>
        ''' Toolbars and Tools are plain lists, so unlike Infragistics' keyed collections they
        ''' cannot be indexed by a key string.
        ''' </summary>
        Public ReadOnly Property Tools As New List(Of ToolBase)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Unlike Infragistics, this dock area is a plain control that arranges no toolbars along its
    ''' edge.
    ''' </summary>
    Public Class UltraToolbarsDockArea
        Inherits Control

        Public Property DockedPosition As DockedPosition
        Public Property StyleSetName As String
        Public Property ToolbarsManager As UltraToolbarsManager
    End Class

End Namespace
