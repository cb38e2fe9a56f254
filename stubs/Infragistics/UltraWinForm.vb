' Stands in for Infragistics.Win.UltraWinForm (Infragistics): the form manager that styles a
' form's caption and borders, and its dock areas. Only held; the form keeps its own frame.
Namespace Infragistics.Win.UltraWinForm

    ''' <summary>
    ''' Settings are only stored; unlike Infragistics, the dock areas are plain controls that draw
    ''' no caption, border or resize area.
    ''' </summary>
    Public Enum UltraFormStyle
        [Default] = 0
        Office2013 = 9
    End Enum

    Public Enum DockedPosition
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
    End Enum

    Public Class CaptionButtonAppearances
        Public Property Appearance As Appearance
    End Class

    Public Class CaptionButtonsAppearances
        Public ReadOnly Property DefaultButtonAppearances As New CaptionButtonAppearances
    End Class

    Public Class FormStyleSettings
        Public Property CaptionAreaAppearance As Appearance
        Public ReadOnly Property DefaultCaptionButtonsAppearances As New CaptionButtonsAppearances
        Public Property Style As UltraFormStyle
    End Class

    Public Class UltraFormManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Form As Form
        Public ReadOnly Property FormStyleSettings As New FormStyleSettings
        Public Property StyleSetName As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraFormDockArea
        Inherits Control

        Public Property DockedPosition As DockedPosition
        Public Property FormManager As UltraFormManager
        Public Property InitialResizeAreaExtent As Integer
        Public Property StyleSetName As String
    End Class

End Namespace
