' Stands in for Infragistics.Win (Infragistics): appearance objects, value list items and the
' enums that MESSeries' forms set. Plain holders: nothing here paints.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        Flat = 2
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
    End Enum

    Public Enum TextRenderingMode
        [Default] = 0
        Advanced = 2
    End Enum

    Public Enum DropDownStyle
        [Default] = 0
        DropDown = 1
        DropDownList = 2
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VAlign
        [Default] = 0
        Top = 1
        Middle = 2
        Bottom = 3
    End Enum

    Public Enum GradientStyle
        [Default] = 0
    End Enum

    Public Enum Alpha
        [Default] = 0
    End Enum

    Public Enum SaveSettingsFormat
        Binary = 0
        Xml = 1
    End Enum

    Public Enum ButtonDisplayStyle
        Always = 0
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
    End Enum

    ''' <summary>Font settings of an appearance.</summary>
    Public Class FontData
        Public Property Name As String
        Public Property BoldAsString As String
        Public Property SizeInPoints As Single
    End Class

    ''' <summary>Colours, alignment and image of a control part; only held.</summary>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property ForeColor As Color
        Public Property BorderColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderAlpha As Alpha
        Public Property AlphaLevel As Short
        Public Property TextHAlignAsString As String
        Public Property TextVAlignAsString As String
        Public Property Image As Object
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public ReadOnly Property FontData As New FontData
    End Class

    ''' <summary>An item of a combo editor: the value it stands for and the text shown.</summary>
    Public Class ValueListItem
        Public Sub New(dataValue As Object, displayText As String)
            Me.DataValue = dataValue
            Me.DisplayText = displayText
        End Sub

        Public Property DataValue As Object
        Public Property DisplayText As String

        ' The combo box lists an item by this text.
        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>The items of a combo editor, kept in the combo box's own list.</summary>
    Public Class ValueListItemsCollection
        Private ReadOnly list As ComboBox.ObjectCollection

        Friend Sub New(list As ComboBox.ObjectCollection)
            Me.list = list
        End Sub

        Public Function Add(dataValue As Object, displayText As String) As ValueListItem
            Dim item As New ValueListItem(dataValue, displayText)
            list.Add(item)
            Return item
        End Function

        Default Public ReadOnly Property Item(index As Integer) As ValueListItem
            Get
                Return DirectCast(list(index), ValueListItem)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
    End Class

End Namespace

Namespace Infragistics.Win.Layout

    Public Enum DefaultableFlowLayoutAlignment
        [Default] = 0
    End Enum

End Namespace
